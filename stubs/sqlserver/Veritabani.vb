' Stands in for SQL Server: runs the program's T-SQL on PostgreSQL 15 through Npgsql (see stubs/sqlserver/README.md).
' What PostgreSQL can hold itself (ISNULL, GETDATE, DATEADD, + on strings, bit = 0/1, ...) is in kurulum.sql;
' Cevir rewrites the rest of the dialect token by token.
Imports System.Data.Common
Imports System.Text
Imports System.Text.RegularExpressions
Imports Npgsql
Imports NpgsqlTypes

Namespace SqlServer
    Partial Public NotInheritable Class Veritabani
        ''' <summary>Opens a connection for a SQL Server connection string (Data Source=host,port;Initial Catalog=db;User ID=..;Password=..).</summary>
        Public Shared Function Ac(ByVal baglantiMetni As String) As DbConnection
            Dim b As New NpgsqlConnection(PgArka(PgBaglanti(baglantiMetni)))
            b.Open()
            Return b
        End Function
        ''' <summary>PostgreSQL listens 1000 ports above the port that the connection string names, where the TDS front (Cephe/) answers SqlClient; baslat.sh starts both.</summary>
        Public Shared Function PgArka(ByVal pgBaglantiMetni As String) As String
            Dim s As New NpgsqlConnectionStringBuilder(pgBaglantiMetni)
            s.Port += 1000
            Return s.ConnectionString
        End Function
        ''' <summary>The Npgsql connection string for a SQL Server one: host,port, the catalog and the user folded to lower case; Provider, Integrated Security and the rest are ignored.</summary>
        Public Shared Function PgBaglanti(ByVal baglantiMetni As String) As String
            ' When the string names no server, port, catalog or user, these fixed values fill in.
            ' The port 5433 becomes 6433 after PgArka, where SqlClient would use 1433 for a
            ' default instance.
            Dim s As New NpgsqlConnectionStringBuilder With {.Host = "127.0.0.1", .Port = 5433, .Database = "galberex", .Username = "galberex", .Password = "galberex"}
            For Each parca In If(baglantiMetni, "").Split(";"c)
                Dim e = parca.IndexOf("="c)
                If e < 0 Then Continue For
                Dim deger = parca.Substring(e + 1).Trim()
                Select Case parca.Substring(0, e).Trim().ToLowerInvariant()
                    Case "data source", "server", "address", "addr", "network address"
                        Dim v = deger.Split(","c)
                        ' Only the host part before "\" is kept, so a named instance such as
                        ' host\SQLEXPRESS reaches the same port as the bare host. SqlClient would
                        ' ask the SQL Server Browser service for that instance's port.
                        Dim host = v(0).Split("\"c)(0).Trim()
                        If host.StartsWith("tcp:", StringComparison.OrdinalIgnoreCase) Then host = host.Substring(4)
                        s.Host = If(host = "." OrElse host.ToLowerInvariant() = "(local)", "127.0.0.1", host)
                        If v.Length > 1 Then s.Port = CInt(v(1).Trim())
                    Case "initial catalog", "database" : s.Database = deger.ToLowerInvariant()
                    Case "user id", "uid", "user" : s.Username = deger.ToLowerInvariant()
                    Case "password", "pwd" : s.Password = deger
                End Select
            Next
            Return s.ConnectionString
        End Function
        ''' <summary>A command on an open connection for T-SQL text; prm holds name/value pairs ("@AD", deger, ...).</summary>
        Public Shared Function Komut(ByVal baglanti As DbConnection, ByVal sql As String, ByVal ParamArray prm() As Object) As DbCommand
            Dim k As New NpgsqlCommand With {.Connection = CType(baglanti, NpgsqlConnection)}
            Dim metinler As New HashSet(Of String)
            If prm IsNot Nothing Then
                For i = 0 To prm.Length - 2 Step 2
                    Dim d = prm(i + 1)
                    Dim p As New NpgsqlParameter(CStr(prm(i)).TrimStart("@"c, ":"c), If(d Is Nothing, DBNull.Value, d))
                    ' text goes untyped, so the server reads it as the comparison wants; written into a column it goes as text (see Ata)
                    If TypeOf d Is String OrElse TypeOf d Is Char Then p.NpgsqlDbType = NpgsqlDbType.Unknown : metinler.Add("@" & p.ParameterName.ToLowerInvariant())
                    k.Parameters.Add(p)
                Next
            End If
            k.CommandText = Cevir(sql, metinler)
            Return k
        End Function
        Public Shared Function Tablo(ByVal baglantiMetni As String, ByVal sql As String, ByVal ParamArray prm() As Object) As DataTable
            If TopluMu(sql) Then Return If(TopluCalistir(baglantiMetni, sql, prm, 0), New DataTable)
            Using b = Ac(baglantiMetni), k = Komut(b, KumeSirasi(b, sql), prm), a As New NpgsqlDataAdapter(CType(k, NpgsqlCommand))
                Dim t As New DataTable
                a.Fill(t)
                ' PostgreSQL folds the names to lower case: give the columns back the spelling that the query used
                Adlandir(t, sql)
                Return t
            End Using
        End Function
        Public Shared Function Calistir(ByVal baglantiMetni As String, ByVal sql As String, ByVal ParamArray prm() As Object) As Integer
            Dim n As Integer
            If TopluMu(sql) Then TopluCalistir(baglantiMetni, sql, prm, n) : Return n
            Using b = Ac(baglantiMetni), k = Komut(b, sql, prm)
                Return k.ExecuteNonQuery()
            End Using
        End Function
        Public Shared Function Deger(ByVal baglantiMetni As String, ByVal sql As String, ByVal ParamArray prm() As Object) As Object
            If TopluMu(sql) Then
                Dim t = TopluCalistir(baglantiMetni, sql, prm, 0)
                Return If(t Is Nothing OrElse t.Rows.Count = 0 OrElse t.Columns.Count = 0, Nothing, t.Rows(0)(0))
            End If
            Using b = Ac(baglantiMetni), k = Komut(b, sql, prm)
                Return k.ExecuteScalar()
            End Using
        End Function

        ' one token: Once is the white space before it, Metin its text ("" once removed), Ad a name folded to lower case
        Private Class Jeton
            Public Once, Metin, Ad As String
            Public Sub New(ByVal once As String, ByVal metin As String, Optional ByVal ad As String = "")
                Me.Once = once : Me.Metin = metin : Me.Ad = ad
            End Sub
        End Class

        Private Shared ReadOnly Sayi As New Regex("\G(\d+\.?\d*|\.\d+)([eE][-+]?\d+)?")
        ''' <summary>
        ''' These types differ from SQL Server in range and precision. tinyint becomes smallint,
        ''' which takes -32768..32767 where SQL Server allows only 0..255. datetime keeps
        ''' microseconds instead of rounding to 1/300 second. datetime2(p) and varbinary(n) lose
        ''' their argument, so timestamp holds 6 fractional digits rather than up to 7, and no byte
        ''' length is enforced.
        ''' </summary>
        Private Shared ReadOnly Turler As New Dictionary(Of String, String) From {
            {"nvarchar", "varchar"}, {"nchar", "char"}, {"ntext", "text"}, {"datetime", "timestamp"}, {"smalldatetime", "timestamp"},
            {"datetime2", "timestamp"}, {"money", "numeric(19,4)"}, {"smallmoney", "numeric(10,4)"}, {"bit", "boolean"},
            {"tinyint", "smallint"}, {"uniqueidentifier", "uuid"}, {"image", "bytea"}, {"varbinary", "bytea"}, {"sysname", "varchar(128)"}}
        Private Shared ReadOnly Ayarlar As String() = {"nocount", "ansi_nulls", "quoted_identifier", "ansi_padding", "ansi_warnings", "arithabort",
            "concat_null_yields_null", "numeric_roundabort", "xact_abort", "dateformat", "datefirst", "language"}
        Private Shared ReadOnly Ipuclari As String() = {"nolock", "rowlock", "updlock", "holdlock", "readuncommitted", "pad_index", "statistics_norecompute",
            "ignore_dup_key", "allow_row_locks", "allow_page_locks", "fillfactor", "data_compression", "optimize_for_sequential_key"}
        ' names that PostgreSQL takes only in quotes
        Private Shared ReadOnly Ayrilmis As New HashSet(Of String)(("all analyse analyze and any array as asc asymmetric authorization binary both case cast check " &
            "collate collation column concurrently constraint create cross current_catalog current_date current_role current_schema current_time " &
            "current_timestamp current_user default deferrable desc distinct do else end except false fetch for foreign freeze from full grant group " &
            "having ilike in initially inner intersect into is isnull join lateral leading left like limit localtime localtimestamp natural not " &
            "notnull null offset on only or order outer overlaps placing primary references returning right select session_user similar some " &
            "symmetric table tablesample then to trailing true union unique user using variadic verbose when where window with").Split(" "c))
        Private Shared ReadOnly Baslar As String() = {"insert", "update", "delete", "create", "drop", "alter", "truncate", "declare", "exec", "execute",
            "if", "while", "begin", "commit", "rollback", "print", "call", "use", "return", "merge", "grant"}

        ''' <summary>T-SQL text to PostgreSQL text.</summary>
        Public Shared Function Cevir(ByVal tsql As String) As String
            Return Cevir(tsql, Nothing)
        End Function
        ' metinler: the parameters (@name, lower case) that carry text
        Private Shared Function Cevir(ByVal tsql As String, ByVal metinler As ICollection(Of String)) As String
            If String.IsNullOrWhiteSpace(tsql) Then Return tsql
            Dim l = Parcala(tsql)
            Hedef(l)
            Yerel(l)
            Donustur(l)
            Xml(l)
            Karsilastir(l)
            Ayir(l)
            Ust(l)
            Takma(l)
            Ata(l, metinler)
            Gorunum(l)
            Dim sb As New StringBuilder
            For Each j In l
                sb.Append(j.Once).Append(j.Metin)
            Next
            Return sb.ToString().Trim()
        End Function

        ' comments become a space, N'..' a plain literal, [Name] and "Name" a lower-case name (in quotes where PostgreSQL reserves it)
        Private Shared Function Parcala(ByVal s As String) As List(Of Jeton)
            Dim l As New List(Of Jeton), bos As New StringBuilder, i = 0
            While i < s.Length
                Dim c = s(i), j = i + 1, metin As String, ad = ""
                Dim sonraki = If(j < s.Length, s(j), ChrW(0))
                If Char.IsWhiteSpace(c) Then
                    bos.Append(c) : i = j : Continue While
                ElseIf c = "-"c AndAlso sonraki = "-"c Then
                    j = s.IndexOf(vbLf, i) : bos.Append(" "c) : i = If(j < 0, s.Length, j) : Continue While
                ElseIf c = "/"c AndAlso sonraki = "*"c Then
                    j = s.IndexOf("*/", i + 2) : bos.Append(" "c) : i = If(j < 0, s.Length, j + 2) : Continue While
                End If
                If (c = "N"c OrElse c = "n"c) AndAlso sonraki = "'"c Then i = j : c = "'"c : j += 1
                If c = "'"c Then
                    Do
                        j = s.IndexOf("'"c, j)
                        If j < 0 Then j = s.Length : Exit Do
                        j += 1
                        If j >= s.Length OrElse s(j) <> "'"c Then Exit Do
                        j += 1
                    Loop
                    metin = s.Substring(i, j - i)
                ElseIf c = "["c OrElse c = """"c Then
                    j = s.IndexOf(If(c = "["c, "]"c, """"c), j)
                    If j < 0 Then j = s.Length
                    ad = s.Substring(i + 1, j - i - 1).TrimEnd().ToLowerInvariant()
                    metin = If(Regex.IsMatch(ad, "^[a-z_][a-z0-9_]*$") AndAlso Not Ayrilmis.Contains(ad), ad, """" & ad & """")
                    j += 1
                ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c Then
                    While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse "_@#$".IndexOf(s(j)) >= 0)
                        j += 1
                    End While
                    metin = s.Substring(i, j - i) : ad = metin.ToLowerInvariant()
                    ' T-SQL reads a word glued to a number (30as) as two tokens; PostgreSQL needs the space
                    If bos.Length = 0 AndAlso l.Count > 0 AndAlso l(l.Count - 1).Ad = "" AndAlso Char.IsDigit(l(l.Count - 1).Metin.Last()) Then bos.Append(" "c)
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso Char.IsDigit(sonraki)) Then
                    metin = Sayi.Match(s, i).Value : j = i + metin.Length
                Else
                    If "<>=!".IndexOf(c) >= 0 AndAlso "<>=".IndexOf(sonraki) >= 0 Then j += 1
                    metin = s.Substring(i, j - i)
                End If
                l.Add(New Jeton(bos.ToString(), metin, ad)) : bos.Clear() : i = j
            End While
            l.Add(New Jeton(bos.ToString(), ""))
            Return l
        End Function

        Private Shared Function Sonraki(ByVal l As List(Of Jeton), ByVal i As Integer) As Integer
            Do
                i += 1
            Loop While i < l.Count - 1 AndAlso l(i).Metin = ""
            Return Math.Min(i, l.Count - 1)
        End Function
        Private Shared Function Onceki(ByVal l As List(Of Jeton), ByVal i As Integer) As Integer
            Do
                i -= 1
            Loop While i >= 0 AndAlso l(i).Metin = ""
            Return i
        End Function
        Private Shared Function OncekiAd(ByVal l As List(Of Jeton), ByVal i As Integer) As String
            Dim o = Onceki(l, i)
            Return If(o < 0, "", If(l(o).Ad = "", l(o).Metin, l(o).Ad))
        End Function
        ' the ")" that closes the "(" at i
        Private Shared Function Kapanis(ByVal l As List(Of Jeton), ByVal i As Integer) As Integer
            Dim d = 0
            For k = i To l.Count - 1
                If l(k).Metin = "(" Then d += 1
                If l(k).Metin = ")" Then d -= 1
                If d = 0 Then Return k
            Next
            Return l.Count - 1
        End Function
        Private Shared Sub Sil(ByVal l As List(Of Jeton), ByVal i As Integer, Optional ByVal son As Integer = -1)
            For k = i To Math.Max(i, son)
                If k < l.Count - 1 Then l(k).Metin = "" : l(k).Ad = ""
            Next
        End Sub

        ' rewrites that look at a token and its neighbours
        Private Shared Sub Yerel(ByVal l As List(Of Jeton))
            For i = 0 To l.Count - 2
                Dim j = l(i), n = Sonraki(l, i)
                If j.Ad = "dbo" AndAlso l(n).Metin = "." Then
                    ' [db].dbo.name and dbo.name become name
                    Sil(l, i, n)
                    Dim o = Onceki(l, i), p = If(o > 0, Onceki(l, o), -1)
                    If o >= 0 AndAlso l(o).Metin = "." Then
                        ' [db].dbo.name, or .dbo.name with the database left empty
                        If p >= 0 AndAlso l(p).Ad <> "" AndAlso Not Ayrilmis.Contains(l(p).Ad) Then Sil(l, p, o) Else Sil(l, o)
                    End If
                ElseIf Turler.ContainsKey(j.Ad) AndAlso OncekiAd(l, i) <> "." AndAlso l(n).Metin <> "." Then
                    j.Metin = Turler(j.Ad)
                    If l(n).Metin = "(" AndAlso (j.Metin = "bytea" OrElse j.Metin = "timestamp" OrElse l(Sonraki(l, n)).Ad = "max") Then
                        Sil(l, n, Kapanis(l, n))
                        If j.Metin = "varchar" Then j.Metin = "text"
                    End If
                ElseIf j.Ad = "varchar" AndAlso l(n).Metin = "(" AndAlso l(Sonraki(l, n)).Ad = "max" Then
                    j.Metin = "text" : Sil(l, n, Kapanis(l, n))
                End If
            Next
            For i = 0 To l.Count - 2
                Dim j = l(i), n = Sonraki(l, i), k As Integer
                Select Case j.Ad
                    ' SQL Server's LIKE is case-sensitive or not as the collation says, but ILIKE
                    ' always ignores case. ILIKE also knows only % and _, so a T-SQL class such as
                    ' [a-c] or [^0-9] is matched as literal characters here.
                    Case "like" : j.Metin = "ILIKE"
                    Case "dateadd", "datediff", "datepart"
                        ' the date-part word becomes text for the functions of kurulum.sql
                        k = Sonraki(l, n)
                        If l(n).Metin = "(" AndAlso l(k).Ad <> "" AndAlso l(Sonraki(l, k)).Metin = "," Then l(k).Metin = "'" & l(k).Ad & "'" : l(k).Ad = ""
                    Case "@@identity" : j.Metin = "scope_identity()"
                    Case "@@version" : j.Metin = "version()"
                    Case "@@spid" : j.Metin = "pg_backend_pid()"
                    Case "@@connections", "@@max_connections", "@@cpu_busy", "@@idle", "@@io_busy", "@@timeticks", "@@pack_received", "@@pack_sent",
                         "@@packet_errors", "@@total_read", "@@total_write", "@@total_errors", "@@error", "@@rowcount", "@@trancount", "@@langid",
                         "@@language", "@@maxcharlen", "@@textsize", "@@servername", "@@servicename", "@@dbts", "@@options", "@@lock_timeout", "@@nestlevel"
                        ' the server's counters, from PostgreSQL's own statistics (kurulum.sql)
                        j.Metin = If({"@@language", "@@servername", "@@servicename"}.Contains(j.Ad), "tsql_sunucu_metin('", "tsql_sunucu('") & j.Ad.Substring(2) & "')"
                    Case "on", "textimage_on"
                        If l(n).Ad = "primary" AndAlso l(Sonraki(l, n)).Ad <> "key" Then Sil(l, i, n)
                    Case "clustered", "nonclustered"
                        ' CREATE CLUSTERED INDEX name ON t (..): the table is marked to keep that order (KumeSirasi reads it)
                        k = Sonraki(l, n)
                        If j.Ad = "clustered" AndAlso OncekiAd(l, i) <> "key" AndAlso l(n).Ad = "index" AndAlso l(Sonraki(l, k)).Ad = "on" Then
                            Dim t = Sonraki(l, Sonraki(l, k)), s = Kapanis(l, Sonraki(l, t))
                            ' In PostgreSQL, CLUSTER ON only marks the index for a later CLUSTER
                            ' command. Rows written afterwards are not stored in index order, as
                            ' they would be in a SQL Server clustered index.
                            l(s).Metin &= "; ALTER TABLE " & l(t).Metin & " CLUSTER ON " & l(k).Metin
                        End If
                        Sil(l, i)
                    Case "key", "unique"
                        ' PRIMARY KEY (a_id ASC): PostgreSQL takes no order in a key
                        If l(n).Ad = "clustered" OrElse l(n).Ad = "nonclustered" Then n = Sonraki(l, n)
                        If l(n).Metin = "(" Then
                            For k = n To Kapanis(l, n)
                                If l(k).Ad = "asc" OrElse l(k).Ad = "desc" Then Sil(l, k)
                            Next
                        End If
                    Case "with"
                        ' Table hints such as WITH (NOLOCK) and index options such as WITH
                        ' (FILLFACTOR = 80) are removed along with their parentheses. They
                        ' therefore take no effect here, whereas SQL Server would change locking
                        ' or index storage accordingly.
                        If l(n).Metin = "(" AndAlso Ipuclari.Contains(l(Sonraki(l, n)).Ad) Then Sil(l, i, Kapanis(l, n))
                    Case "identity"
                        Dim ek = ""
                        If l(n).Metin = "(" Then
                            k = Kapanis(l, n)
                            Dim v = l.GetRange(n + 1, k - n - 1).Where(Function(t) t.Metin <> "" AndAlso t.Metin <> ",").Select(Function(t) t.Metin).ToList()
                            If v.Count = 2 Then ek = " (START WITH " & v(0) & " INCREMENT BY " & v(1) & ")"
                            Sil(l, n, k)
                        End If
                        ' Because the column is BY DEFAULT, an INSERT that gives an explicit id is
                        ' accepted whether or not IDENTITY_INSERT was set. SQL Server rejects such
                        ' an insert while IDENTITY_INSERT is OFF.
                        j.Metin = "GENERATED BY DEFAULT AS IDENTITY" & ek
                    Case "tran", "transaction"
                        If {"begin", "commit", "rollback"}.Contains(OncekiAd(l, i)) Then Sil(l, i)
                    Case "set"
                        If Ayarlar.Contains(l(n).Ad) Then
                            ' The option and the one token after it are dropped. So SET XACT_ABORT
                            ' ON, SET DATEFORMAT dmy or SET LANGUAGE leave the session as it was,
                            ' while SQL Server would change error handling, date parsing or
                            ' language. A value of more than one token, such as SET LANGUAGE
                            ' us_english written in brackets with spaces, is only partly removed.
                            Sil(l, i, Sonraki(l, n))
                        ElseIf l(n).Ad = "identity_insert" Then
                            ' explicit ids go in (the column is BY DEFAULT); OFF moves the sequence past them
                            k = Sonraki(l, n)
                            Dim tablo = l(k).Ad
                            If l(Sonraki(l, k)).Ad = "off" Then
                                Sil(l, n, Sonraki(l, k))
                                j.Metin = "CALL tsql_kimlik_esitle('" & tablo & "')" : j.Ad = "call"
                            Else
                                ' SET IDENTITY_INSERT t ON is removed entirely, so no check ties
                                ' explicit ids to the table named in an ON.
                                Sil(l, i, Sonraki(l, k))
                            End If
                        End If
                    ' A USE at the start of a statement is dropped, so the command keeps running
                    ' in the catalog of the connection string. SQL Server would switch the session
                    ' to the named database.
                    Case "use" : If Onceki(l, i) < 0 OrElse l(Onceki(l, i)).Metin = ";" OrElse l(Onceki(l, i)).Ad = "go" Then Sil(l, i, n)
                    Case "delete", "insert"
                        ' T-SQL lets FROM and INTO go
                        If l(n).Ad <> "" AndAlso Not {"from", "into", "cascade", "set", "no", "restrict", "top"}.Contains(l(n).Ad) AndAlso
                           Not {"on", "for", "of", ","}.Contains(OncekiAd(l, i)) Then j.Metin &= If(j.Ad = "delete", " FROM", " INTO")
                End Select
                If j.Metin = "{" AndAlso {"fn", "d", "t", "ts"}.Contains(l(n).Ad) Then
                    ' ODBC escapes { fn WEEK(x) }, { d '2026-12-14' }
                    Dim d = 0
                    For k = i To l.Count - 2
                        If l(k).Metin = "{" Then d += 1
                        If l(k).Metin = "}" Then d -= 1
                        If d = 0 Then Sil(l, k) : Exit For
                    Next
                    Sil(l, i) : If l(n).Ad = "fn" Then Sil(l, n)
                End If
            Next
        End Sub

        ' CONVERT(type, x) is CAST(x AS type); CONVERT(varchar, date, style) is tsql_cevir(date, style)
        Private Shared Sub Donustur(ByVal l As List(Of Jeton))
            For i = l.Count - 2 To 0 Step -1
                Dim a = Sonraki(l, i)
                If l(i).Ad <> "convert" OrElse l(a).Metin <> "(" Then Continue For
                Dim k = Kapanis(l, a), d = 0, virgul As New List(Of Integer)
                For t = a + 1 To k - 1
                    If l(t).Metin = "(" Then d += 1
                    If l(t).Metin = ")" Then d -= 1
                    If d = 0 AndAlso l(t).Metin = "," Then virgul.Add(t)
                Next
                If virgul.Count = 0 Then Continue For
                Dim tip = l(Sonraki(l, a)).Metin.ToLowerInvariant()
                If virgul.Count > 1 AndAlso (tip = "varchar" OrElse tip = "char" OrElse tip = "text") Then
                    l(i).Metin = "tsql_cevir" : l(i).Ad = ""
                    Sil(l, a + 1, virgul(0))
                    Continue For
                End If
                If virgul.Count > 1 Then Sil(l, virgul(1), k - 1)
                Dim tipler = l.GetRange(a + 1, virgul(0) - a - 1)
                l.RemoveRange(a + 1, virgul(0) - a)
                k -= virgul(0) - a
                l.Insert(k, New Jeton(" ", "AS "))
                l.InsertRange(k + 1, tipler)
                l(i).Metin = "CAST" : l(i).Ad = "cast"
            Next
        End Sub

        ' T-SQL needs no ";" between statements and GO ends a batch: put ";" where a statement begins;
        ' OUTPUT inserted.x (without INTO) becomes RETURNING x at the end of the statement
        Private Shared Sub Ayir(ByVal l As List(Of Jeton))
            Dim d = 0, tur = "", degerler = False, setVar = False, secVar = False, i = 0
            Dim cikti = -1, bas = 0
            While i < l.Count
                Dim j = l(i)
                If j.Metin = "(" Then d += 1
                If j.Metin = ")" Then d -= 1
                If d = 0 AndAlso j.Ad = "go" Then j.Metin = ";" : j.Ad = ""
                If d = 0 AndAlso (j.Metin = ";" OrElse i = l.Count - 1) Then
                    If cikti >= 0 Then i = CiktiTasi(l, bas, cikti, i)
                    tur = "" : cikti = -1
                ElseIf d = 0 AndAlso j.Ad <> "" Then
                    Dim o = OncekiAd(l, i), yeni = False
                    Select Case j.Ad
                        Case "select"
                            yeni = Not {"union", "all", "except", "intersect", "as", "for"}.Contains(o) AndAlso
                                   Not ({"insert", "create", "with"}.Contains(tur) AndAlso Not secVar AndAlso Not degerler)
                        Case "set" : yeni = Not (tur = "update" AndAlso Not setVar) AndAlso tur <> "alter"
                        Case "output" : If {"insert", "update", "delete"}.Contains(tur) Then cikti = i
                        Case Else : yeni = Baslar.Contains(j.Ad) AndAlso Not {"on", "for", "of", ","}.Contains(o) AndAlso
                                           Not ({"insert", "update", "delete"}.Contains(j.Ad) AndAlso {"create", "alter", "merge"}.Contains(tur)) AndAlso
                                           Not (j.Ad = "if" AndAlso {"table", "view", "index", "procedure", "function", "trigger"}.Contains(o))
                    End Select
                    If yeni AndAlso tur <> "" Then
                        If cikti >= 0 Then i = CiktiTasi(l, bas, cikti, i)
                        l.Insert(i, New Jeton("", ";")) : i += 1 : tur = "" : cikti = -1
                    End If
                    If tur = "" Then tur = j.Ad : degerler = False : setVar = False : secVar = False : bas = i
                    If j.Ad = "values" Then degerler = True
                    If j.Ad = "set" Then setVar = True
                    If j.Ad = "select" Then secVar = True
                End If
                i += 1
            End While
        End Sub
        ' moves the OUTPUT clause at c to the statement's end before token son; returns son's new index. OUTPUT .. INTO t
        ' makes the statement (from bas) a WITH whose RETURNING rows go into t
        Private Shared Function CiktiTasi(ByVal l As List(Of Jeton), ByVal bas As Integer, ByVal c As Integer, ByVal son As Integer) As Integer
            Dim k = c + 1, d = 0
            While k < son AndAlso Not (d = 0 AndAlso {"values", "select", "where", "from", "default"}.Contains(l(k).Ad))
                If l(k).Metin = "(" Then d += 1
                If l(k).Metin = ")" Then d -= 1
                k += 1
            End While
            Dim yan = l.GetRange(c + 1, k - c - 1)
            Dim hedef As New List(Of Jeton), into = yan.FindIndex(Function(t) t.Ad = "into")
            If into >= 0 Then
                hedef = yan.GetRange(into + 1, yan.Count - into - 1)
                yan = yan.GetRange(0, into)
            End If
            For t = 0 To yan.Count - 2
                If (yan(t).Ad = "inserted" OrElse yan(t).Ad = "deleted") AndAlso yan(t + 1).Metin = "." Then yan(t).Metin = "" : yan(t + 1).Metin = ""
            Next
            l.Insert(son, New Jeton(" ", "RETURNING"))
            l.InsertRange(son + 1, yan)
            If into >= 0 Then
                l.Insert(son + 1 + yan.Count, New Jeton(" ", ") INSERT INTO " & String.Concat(hedef.Select(Function(t) t.Once & t.Metin)) & " SELECT * FROM tsql_cikti"))
                son += 1
            End If
            l.RemoveRange(c, k - c)
            If into >= 0 Then l.Insert(bas, New Jeton(l(bas).Once, "WITH tsql_cikti AS (")) : l(bas + 1).Once = " " : son += 1
            Return son + 1 - (k - c) + yan.Count
        End Function

        ' SELECT Borc = CASE .. END, ...: T-SQL's alias = expression becomes expression AS alias
        Private Shared Sub Takma(ByVal l As List(Of Jeton))
            For i = 0 To l.Count - 2
                If l(i).Ad <> "select" Then Continue For
                Dim d = 0, bas = Sonraki(l, i), k = bas
                If l(bas).Ad = "distinct" OrElse l(bas).Ad = "all" Then bas = Sonraki(l, bas) : k = bas
                While k < l.Count
                    Dim m = l(k).Metin
                    If m = "(" Then d += 1
                    If m = ")" Then d -= 1
                    If d < 0 OrElse k = l.Count - 1 OrElse (d = 0 AndAlso (m = "," OrElse m = ";" OrElse {"from", "into", "where", "union"}.Contains(l(k).Ad))) Then
                        Dim e = Sonraki(l, bas)
                        If e < k AndAlso l(bas).Ad <> "" AndAlso Not l(bas).Ad.StartsWith("@") AndAlso l(e).Metin = "=" Then
                            l.Insert(k, New Jeton(" ", "AS " & l(bas).Metin))
                            Sil(l, bas, e) : k += 1
                        End If
                        If m <> "," OrElse d < 0 Then Exit While
                        bas = Sonraki(l, k)
                    End If
                    k += 1
                End While
            Next
        End Sub

        ' a quoted value (or a text parameter) written into a column goes as text, so that the casts of kurulum.sql convert it
        ' as SQL Server does ('' to 0 or 1900-01-01, '10:20:30' to that time on 1900-01-01): the items of VALUES (..),
        ' UPDATE .. SET a = '..' and the select list of INSERT .. SELECT '..' AS a; comparisons keep the untyped literal
        Private Shared Sub Ata(ByVal l As List(Of Jeton), ByVal metinler As ICollection(Of String))
            Dim Metin As Func(Of Jeton, Boolean) = Function(j) j.Metin.StartsWith("'") OrElse (metinler IsNot Nothing AndAlso metinler.Contains(j.Ad))
            For i = 0 To l.Count - 2
                Dim k = Sonraki(l, i)
                Select Case l(i).Ad
                    Case "values"
                        While l(k).Metin = "("
                            Dim s = Kapanis(l, k)
                            Ogeler(l, k + 1, s, Metin, False)
                            k = Sonraki(l, s)
                            If l(k).Metin <> "," Then Exit While
                            k = Sonraki(l, k)
                        End While
                    Case "update", "insert"
                        ' the SET of this UPDATE, the SELECT of this INSERT (not one with UNION)
                        Dim d = 0, aranan = If(l(i).Ad = "update", "set", "select")
                        While k < l.Count - 1
                            If l(k).Metin = "(" Then d += 1
                            If l(k).Metin = ")" Then d -= 1
                            If d < 0 OrElse (d = 0 AndAlso (l(k).Metin = ";" OrElse l(k).Ad = "values")) Then Exit While
                            If d = 0 AndAlso l(k).Ad = aranan Then
                                If aranan = "select" AndAlso BirlesimVar(l, k) Then Exit While
                                Dim b = Sonraki(l, k)
                                If l(b).Ad = "distinct" OrElse l(b).Ad = "all" Then b = Sonraki(l, b)
                                Ogeler(l, b, l.Count - 1, Metin, aranan = "set")
                                Exit While
                            End If
                            k = Sonraki(l, k)
                        End While
                End Select
            Next
        End Sub
        ' the comma-separated items from bas up to son (or where the list ends): an item that is one text value alone
        ' (after "name =" in a SET; before AS alias in a select list) gets ::text
        Private Shared Sub Ogeler(ByVal l As List(Of Jeton), ByVal bas As Integer, ByVal son As Integer, ByVal metin As Func(Of Jeton, Boolean), ByVal atama As Boolean)
            Dim d = 0, oge As New List(Of Integer), k = bas
            Dim Bitir = Sub()
                            Dim o = oge
                            If atama Then
                                Dim e = o.FindIndex(Function(t) l(t).Metin = "=")
                                o = If(e < 0, New List(Of Integer), o.GetRange(e + 1, o.Count - e - 1))
                            ElseIf o.Count = 3 AndAlso l(o(1)).Ad = "as" OrElse o.Count = 2 AndAlso (l(o(1)).Ad <> "" OrElse l(o(1)).Metin.StartsWith("AS ")) Then
                                o = o.GetRange(0, 1)
                            End If
                            If o.Count = 1 AndAlso metin(l(o(0))) Then l(o(0)).Metin &= "::text"
                            oge.Clear()
                        End Sub
            While k < son
                Dim m = l(k).Metin
                If m = "(" Then d += 1
                If m = ")" Then d -= 1
                If d < 0 OrElse (d = 0 AndAlso (m = ";" OrElse {"from", "where", "group", "order", "having", "union", "into", "returning", "limit"}.Contains(l(k).Ad))) Then Exit While
                If d = 0 AndAlso m = "," Then
                    Bitir()
                ElseIf m <> "" Then
                    oge.Add(k)
                End If
                k += 1
            End While
            Bitir()
        End Sub
        ' whether the SELECT at i is joined with another by UNION, EXCEPT or INTERSECT
        Private Shared Function BirlesimVar(ByVal l As List(Of Jeton), ByVal i As Integer) As Boolean
            Dim d = 0
            For k = i To l.Count - 1
                If l(k).Metin = "(" Then d += 1
                If l(k).Metin = ")" Then d -= 1
                If d < 0 OrElse (d = 0 AndAlso l(k).Metin = ";") Then Return False
                If d = 0 AndAlso {"union", "except", "intersect"}.Contains(l(k).Ad) Then Return True
            Next
            Return False
        End Function

        ' SELECT TOP n ... becomes SELECT ... LIMIT n at the end of that SELECT; TOP 100 PERCENT goes
        Private Shared Sub Ust(ByVal l As List(Of Jeton))
            Dim i = 0
            While i < l.Count - 1
                If l(i).Ad = "top" AndAlso {"select", "distinct", "all"}.Contains(OncekiAd(l, i)) Then
                    Dim n = Sonraki(l, i), c = n, miktar As String, sec = Onceki(l, i)
                    If l(sec).Ad <> "select" Then sec = Onceki(l, sec)
                    If l(n).Metin = "(" Then
                        c = Kapanis(l, n)
                        miktar = String.Concat(l.GetRange(n + 1, c - n - 1).Select(Function(t) t.Once & t.Metin)).Trim()
                    Else
                        miktar = l(n).Metin
                    End If
                    Sil(l, i, c)
                    ' TOP n PERCENT, TOP n WITH TIES
                    Dim p = Sonraki(l, c), yuzde = l(p).Ad = "percent"
                    If yuzde Then Sil(l, p) : p = Sonraki(l, p)
                    Dim bag = l(p).Ad = "with" AndAlso l(Sonraki(l, p)).Ad = "ties"
                    If bag Then Sil(l, p, Sonraki(l, p))
                    If Not (yuzde AndAlso Val(miktar) >= 100) Then
                        ' this SELECT ends at ")", ";" or the UNION that joins it to another: a branch of a UNION takes its LIMIT in parentheses
                        Dim d = 0, k = c + 1, kimden = -1, sira = -1
                        While k < l.Count - 1
                            If l(k).Metin = "(" Then d += 1
                            If l(k).Metin = ")" Then d -= 1
                            If d < 0 OrElse (d = 0 AndAlso (l(k).Metin = ";" OrElse {"union", "except", "intersect"}.Contains(l(k).Ad))) Then Exit While
                            If d = 0 AndAlso l(k).Ad = "from" AndAlso kimden < 0 Then kimden = k
                            If d = 0 AndAlso l(k).Ad = "order" Then sira = k
                            k += 1
                        End While
                        Dim dal = {"union", "except", "intersect"}.Contains(l(k).Ad) OrElse {"union", "all", "except", "intersect"}.Contains(OncekiAd(l, sec))
                        Dim sinir = "LIMIT " & miktar
                        If bag Then sinir = "FETCH FIRST (" & miktar & ") ROWS WITH TIES"
                        If yuzde Then
                            Dim govde = If(kimden < 0, "", String.Concat(l.GetRange(kimden, If(sira < 0, k, sira) - kimden).Select(Function(t) t.Once & t.Metin)))
                            sinir = "LIMIT (SELECT ceil(count(*) * (" & miktar & ") / 100.0)::bigint FROM (SELECT 1" & govde & ") tsql_yuzde)"
                        End If
                        l.Insert(k, New Jeton(" ", sinir & If(dal, ")", "")))
                        If dal Then l.Insert(sec, New Jeton(l(sec).Once, "(")) : l(sec + 1).Once = "" : i += 1
                    End If
                End If
                i += 1
            End While
        End Sub
    End Class
End Namespace
