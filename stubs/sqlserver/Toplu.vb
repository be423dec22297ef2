' Stands in for SQL Server's batch and procedure engine: a T-SQL batch with variables and control flow (DECLARE, SET,
' SELECT @x = .., IF/ELSE, WHILE, BEGIN .. END, table variables, EXEC of a stored procedure with named parameters,
' defaults and OUTPUT, CREATE/ALTER/DROP PROCEDURE, BACKUP DATABASE) is run here statement by statement on one
' connection and one transaction: the variables travel as parameters, table variables are temporary tables, each plain
' statement goes through Cevir. Procedures keep their T-SQL text in the table tsql_yordam (kurulum.sql), as SQL Server
' keeps a module's text, and run here when called. The first result set of the batch is its result, as SqlClient fills it.
Imports System.Data.Common
Imports System.Text
Imports System.Text.RegularExpressions
Imports Npgsql
Imports NpgsqlTypes

Namespace SqlServer
    Partial Public NotInheritable Class Veritabani
        ' the words that begin a statement of a batch
        Private Shared ReadOnly Deyimler As New HashSet(Of String)({"declare", "set", "select", "insert", "update", "delete", "exec", "execute", "if",
            "while", "begin", "end", "else", "commit", "rollback", "print", "return", "break", "continue", "create", "drop", "alter", "truncate",
            "backup", "restore", "use"})

        ''' <summary>Whether the T-SQL text needs the batch engine: variables, control flow, procedures or a backup.</summary>
        Private Shared Function TopluMu(ByVal sql As String) As Boolean
            If String.IsNullOrWhiteSpace(sql) Then Return False
            Dim l = Parcala(sql)
            If l.Exists(Function(j) j.Ad = "@@rowcount") Then Return True
            For i = 0 To l.Count - 2
                Dim n = l(Sonraki(l, i)).Ad
                Select Case l(i).Ad
                    Case "declare", "exec", "execute", "while", "backup", "restore" : Return True
                    Case "if" : If Not {"table", "view", "procedure", "proc", "function", "index", "trigger", "exists"}.Contains(OncekiAd(l, i)) Then Return True
                    Case "create", "alter", "drop" : If n = "proc" OrElse n = "procedure" Then Return True
                End Select
            Next
            Return False
        End Function

        ''' <summary>Runs a batch on the connection string: its first result set (Nothing when it gives none) and the rows it touched.</summary>
        Private Shared Function TopluCalistir(ByVal baglantiMetni As String, ByVal sql As String, ByVal prm() As Object, ByRef etkilenen As Integer) As DataTable
            Using b = CType(Ac(baglantiMetni), NpgsqlConnection)
                Dim t As New Toplu With {.Baglanti = b, .BaglantiMetni = baglantiMetni, .Islem = b.BeginTransaction()}
                If prm IsNot Nothing Then
                    For i = 0 To prm.Length - 2 Step 2
                        Dim d = If(prm(i + 1), DBNull.Value)
                        t.Degiskenler("@" & CStr(prm(i)).TrimStart("@"c, ":"c).ToLowerInvariant()) = New Degisken With {.Deger = d, .Tip = NetTipi(d)}
                    Next
                End If
                Try
                    t.Yurut(Parcala(sql), sql)
                    t.Islem.Commit()
                Catch
                    ' Any error undoes every statement of the batch, including those that ran
                    ' before it. On SQL Server, outside an explicit transaction and without
                    ' XACT_ABORT, earlier statements stay committed.
                    If Not t.Islem.IsCompleted Then t.Islem.Rollback()
                    Throw
                End Try
                etkilenen = t.Etkilenen
                Return t.Sonuc
            End Using
        End Function
        Private Shared Function NetTipi(ByVal d As Object) As String
            If TypeOf d Is Integer OrElse TypeOf d Is Short OrElse TypeOf d Is Byte Then Return "int"
            If TypeOf d Is Long Then Return "bigint"
            If TypeOf d Is Double OrElse TypeOf d Is Single Then Return "float"
            If TypeOf d Is Decimal Then Return "decimal"
            If TypeOf d Is Boolean Then Return "bit"
            If TypeOf d Is Date Then Return "datetime"
            Return "sql_variant"
        End Function

        Private Class Degisken
            Public Deger As Object = DBNull.Value
            Public Tip As String
        End Class
        ' a procedure parameter: name, type, default text (Nothing: none), OUTPUT
        Private Class Parametre
            Public Ad, Tip, Varsayilan As String
            Public Cikti As Boolean
        End Class

        ' one batch or one procedure call: its variables and table variables; the connection, transaction and result are shared
        Private Class Toplu
            Public Baglanti As NpgsqlConnection, Islem As NpgsqlTransaction, BaglantiMetni As String
            Public Degiskenler As New Dictionary(Of String, Degisken)
            Public Tablolar As New Dictionary(Of String, String)
            Public Sonuc As DataTable, Etkilenen As Integer
            ' @@ROWCOUNT: the rows that the last plain statement touched
            Private SonSatir As Integer
            Private Shared Sayac As Integer
            Private l As List(Of Jeton), Metin As String
            Private Donus, Kir, Devam As Boolean

            Public Sub Yurut(ByVal jetonlar As List(Of Jeton), ByVal kaynak As String)
                l = jetonlar : Metin = kaynak
                Dim i = IlkJeton(0)
                Try
                    While i < l.Count - 1 AndAlso Not Donus
                        i = Deyim(i, True)
                    End While
                Finally
                    For Each tv In Tablolar.Values
                        Using k As New NpgsqlCommand("DROP TABLE IF EXISTS " & tv, Baglanti, Islem)
                            If Not Islem.IsCompleted Then k.ExecuteNonQuery()
                        End Using
                    Next
                End Try
            End Sub
            Private Function IlkJeton(ByVal i As Integer) As Integer
                While i < l.Count - 1 AndAlso (l(i).Metin = "" OrElse l(i).Metin = ";")
                    i += 1
                End While
                Return i
            End Function

            ' runs (calis) or steps over the statement at i; gives the index of the next one
            Private Function Deyim(ByVal i As Integer, ByVal calis As Boolean) As Integer
                i = IlkJeton(i)
                Dim n = Sonraki(l, i), k As Integer
                Select Case l(i).Ad
                    Case "begin"
                        ' BEGIN TRAN does nothing in this stub, since the whole batch already runs
                        ' in one transaction; SQL Server opens a transaction here and counts it in
                        ' @@TRANCOUNT.
                        If l(n).Ad = "tran" OrElse l(n).Ad = "transaction" Then Return IlkJeton(Sonraki(l, n))
                        k = IlkJeton(n)
                        While l(k).Ad <> "end" AndAlso k < l.Count - 1
                            k = IlkJeton(Deyim(k, calis AndAlso Not (Donus OrElse Kir OrElse Devam)))
                        End While
                        Return Sonraki(l, k)
                    Case "commit", "rollback"
                        ' COMMIT does nothing in this stub, so the work stays in the batch's one
                        ' transaction and a later error or ROLLBACK still undoes it. On SQL
                        ' Server, committed work stays.
                        k = If(l(n).Ad = "tran" OrElse l(n).Ad = "transaction", Sonraki(l, n), n)
                        ' ROLLBACK here undoes everything since the batch began, including work
                        ' before any BEGIN TRAN, and then goes on in a fresh transaction. SQL
                        ' Server undoes only the open transaction, and raises an error when no
                        ' transaction is open.
                        If calis AndAlso l(i).Ad = "rollback" Then Islem.Rollback() : Islem = Baglanti.BeginTransaction()
                        Return k
                    Case "declare"
                        k = Son(i)
                        If calis Then Tanimla(n, k)
                        Return k
                    Case "set"
                        k = Son(i)
                        If l(n).Ad.StartsWith("@") AndAlso Not l(n).Ad.StartsWith("@@") Then
                            If calis Then
                                Dim e = Sonraki(l, n), ifade = Parca(Sonraki(l, e), k)
                                If l(e).Metin <> "=" Then ifade = l(n).Metin & " " & l(e).Metin.TrimEnd("="c) & " (" & ifade & ")"
                                Ata(l(n).Ad, ifade)
                            End If
                            Return k
                        End If
                    Case "if"
                        k = KosulSonu(n)
                        Dim dogru = calis AndAlso Kosul(Parca(n, k))
                        k = Deyim(k, dogru)
                        If l(IlkJeton(k)).Ad = "else" Then k = Deyim(Sonraki(l, IlkJeton(k)), calis AndAlso Not dogru)
                        Return k
                    Case "while"
                        k = KosulSonu(n)
                        Dim kosulMetni = Parca(n, k)
                        While calis AndAlso Not Donus AndAlso Kosul(kosulMetni)
                            Deyim(k, True)
                            Devam = False
                            If Kir Then Kir = False : Exit While
                        End While
                        Return Deyim(k, False)
                    Case "break" : If calis Then Kir = True
                        Return n
                    Case "continue" : If calis Then Devam = True
                        Return n
                    ' The value after RETURN is never read in this stub; SQL Server hands RETURN n
                    ' to the caller of EXEC @r = proc.
                    Case "return" : If calis Then Donus = True
                        Return Son(i)
                    ' PRINT sends no message and USE does not change the database in this stub;
                    ' SQL Server sends PRINT text as an informational message and switches the
                    ' database context on USE.
                    Case "print", "use" : Return Son(i)
                    Case "exec", "execute"
                        k = Son(i)
                        If calis Then Cagir(n, k)
                        Return k
                    Case "create", "alter"
                        If l(n).Ad = "proc" OrElse l(n).Ad = "procedure" Then
                            ' the rest of the batch is the procedure
                            If calis Then YordamYaz(Sonraki(l, n), l(i).Ad = "alter")
                            ' The CREATE or ALTER PROCEDURE may follow other statements, which run
                            ' first. SQL Server requires it to be the first statement of its
                            ' batch.
                            Return l.Count - 1
                        End If
                    Case "drop"
                        If l(n).Ad = "proc" OrElse l(n).Ad = "procedure" Then
                            k = Son(i)
                            If calis Then YordamSil(Sonraki(l, n))
                            Return k
                        End If
                    Case "backup"
                        k = Son(i)
                        If calis Then Yedekle(n, k)
                        Return k
                    Case "select"
                        k = Son(i)
                        Dim b = n
                        If l(b).Ad = "distinct" Then b = Sonraki(l, b)
                        If l(b).Ad.StartsWith("@") AndAlso Not l(b).Ad.StartsWith("@@") AndAlso l(Sonraki(l, b)).Metin = "=" Then
                            If calis Then SecAta(i, b, k)
                            Return k
                        End If
                End Select
                k = Son(i)
                If calis Then Komut(Parca(i, k))
                Return k
            End Function

            ' the end of the statement that begins at i: a ";" or the word that begins the next statement
            Private Function Son(ByVal i As Integer) As Integer
                Dim tur = l(i).Ad, d = 0, vaka = 0, secildi = (tur = "select"), degerler = False, setVar = (tur = "set")
                Dim k = Sonraki(l, i)
                While k < l.Count - 1
                    Dim t = l(k)
                    If t.Metin = "(" Then d += 1
                    If t.Metin = ")" Then d -= 1
                    If d = 0 Then
                        If t.Metin = ";" Then Return k
                        If t.Ad = "case" Then
                            vaka += 1
                        ElseIf t.Ad = "end" AndAlso vaka > 0 Then
                            vaka -= 1
                        ElseIf vaka = 0 AndAlso Deyimler.Contains(t.Ad) Then
                            Dim o = OncekiAd(l, k), devam = False
                            Select Case t.Ad
                                Case "select" : devam = {"union", "all", "except", "intersect", "as"}.Contains(o) OrElse (tur = "insert" AndAlso Not secildi AndAlso Not degerler)
                                Case "set" : devam = tur = "update" AndAlso Not setVar
                                Case "delete", "update" : devam = o = "on"
                                Case "if" : devam = {"table", "view", "procedure", "proc", "function", "index", "trigger"}.Contains(o)
                            End Select
                            If Not devam Then Return k
                            If t.Ad = "select" Then secildi = True
                            If t.Ad = "set" Then setVar = True
                        End If
                        If t.Ad = "values" Then degerler = True
                    End If
                    k = Sonraki(l, k)
                End While
                Return k
            End Function
            ' the end of an IF or WHILE condition: the word that begins its statement
            Private Function KosulSonu(ByVal i As Integer) As Integer
                Dim d = 0, k = i
                While k < l.Count - 1
                    If l(k).Metin = "(" Then d += 1
                    If l(k).Metin = ")" Then d -= 1
                    If d = 0 AndAlso k > i AndAlso Deyimler.Contains(l(k).Ad) AndAlso l(k).Ad <> "end" Then Return k
                    k = Sonraki(l, k)
                End While
                Return k
            End Function
            ' the T-SQL text of tokens bas..son-1, table variables named by their temporary tables
            Private Function Parca(ByVal bas As Integer, ByVal son As Integer) As String
                Dim sb As New StringBuilder
                For k = bas To son - 1
                    Dim ad As String = Nothing
                    sb.Append(If(k = bas, "", l(k).Once)).Append(If(Tablolar.TryGetValue(l(k).Ad, ad), ad, l(k).Metin))
                Next
                Return sb.ToString()
            End Function
            ' the comma-separated parts of bas..son-1 at depth 0, as (first, end) pairs
            Private Function Virgulle(ByVal bas As Integer, ByVal son As Integer) As List(Of Integer())
                Dim r As New List(Of Integer()), d = 0, b = bas
                For k = bas To son
                    If k < son AndAlso l(k).Metin = "(" Then d += 1
                    If k < son AndAlso l(k).Metin = ")" Then d -= 1
                    If k = son OrElse (d = 0 AndAlso l(k).Metin = ",") Then
                        If k > b Then r.Add({IlkJeton(b), k})
                        b = k + 1
                    End If
                Next
                Return r
            End Function

            ' a command on the batch's connection: the variables that the text names go as parameters
            Private Function Hazirla(ByVal tsql As String) As NpgsqlCommand
                Dim k As New NpgsqlCommand With {.Connection = Baglanti, .Transaction = Islem}
                Dim metinler As New HashSet(Of String)
                tsql = Regex.Replace(tsql, "@@rowcount\b", CStr(SonSatir), RegexOptions.IgnoreCase)
                For Each j In Parcala(tsql)
                    Dim v As Degisken = Nothing
                    If Not Degiskenler.TryGetValue(j.Ad, v) OrElse k.Parameters.Contains(j.Ad.Substring(1)) Then Continue For
                    Dim p As New NpgsqlParameter(j.Ad.Substring(1), v.Deger)
                    Dim tip = PgTipi(v.Tip)
                    If tip = NpgsqlDbType.Unknown OrElse tip = NpgsqlDbType.Text Then metinler.Add(j.Ad)
                    p.NpgsqlDbType = tip
                    k.Parameters.Add(p)
                Next
                k.CommandText = Cevir(tsql, metinler)
                Return k
            End Function
            Private Shared Function PgTipi(ByVal tip As String) As NpgsqlDbType
                Dim t = tip.ToLowerInvariant()
                t = If(t.IndexOf("("c) > 0, t.Substring(0, t.IndexOf("("c)), t).Trim()
                Select Case t
                    Case "int", "integer" : Return NpgsqlDbType.Integer
                    Case "bigint" : Return NpgsqlDbType.Bigint
                    Case "smallint", "tinyint" : Return NpgsqlDbType.Smallint
                    Case "float", "real" : Return NpgsqlDbType.Double
                    Case "decimal", "numeric", "money", "smallmoney" : Return NpgsqlDbType.Numeric
                    Case "bit" : Return NpgsqlDbType.Boolean
                    Case "date" : Return NpgsqlDbType.Date
                    Case "datetime", "smalldatetime", "datetime2" : Return NpgsqlDbType.Timestamp
                    Case "time" : Return NpgsqlDbType.Time
                    Case "char", "nchar", "varchar", "nvarchar", "text", "ntext", "sysname" : Return NpgsqlDbType.Text
                    Case Else : Return NpgsqlDbType.Unknown
                End Select
            End Function

            ' a plain statement: a query's rows become the batch's result when it has none yet
            Private Sub Komut(ByVal tsql As String)
                If Cevir(tsql).Trim().Trim(";"c) = "" Then Return
                Using k = Hazirla(tsql), r = k.ExecuteReader()
                    Do
                        If r.FieldCount > 0 Then
                            Dim t As New DataTable
                            t.Load(r)
                            If Sonuc Is Nothing Then Sonuc = t : Adlandir(t, Metin)
                            If r.IsClosed Then Exit Do
                        ElseIf Not r.NextResult() Then
                            Exit Do
                        End If
                    Loop
                    If r.RecordsAffected > 0 Then Etkilenen += r.RecordsAffected
                    ' Only plain statements set @@ROWCOUNT in this stub; SQL Server also sets it
                    ' after SET @x = .. and SELECT @x = .., and resets it after IF and other
                    ' control-of-flow statements.
                    SonSatir = Math.Max(r.RecordsAffected, 0)
                End Using
            End Sub
            ' the value of an expression, as the type
            Private Function Deger(ByVal ifade As String, ByVal tip As String) As Object
                Using k = Hazirla("SELECT CAST((" & ifade & ") AS " & tip & ")")
                    Return k.ExecuteScalar()
                End Using
            End Function
            Private Function Kosul(ByVal ifade As String) As Boolean
                Using k = Hazirla("SELECT CASE WHEN " & ifade & " THEN 1 ELSE 0 END")
                    Return CInt(k.ExecuteScalar()) = 1
                End Using
            End Function
            Private Sub Ata(ByVal ad As String, ByVal ifade As String)
                Dim v As Degisken = Nothing
                If Not Degiskenler.TryGetValue(ad, v) Then Throw New InvalidOperationException("Must declare the scalar variable """ & ad & """.")
                v.Deger = Deger(ifade, v.Tip)
            End Sub

            ' DECLARE @a type [= value], @t TABLE (...)
            Private Sub Tanimla(ByVal bas As Integer, ByVal son As Integer)
                For Each p In Virgulle(bas, son)
                    Dim ad = l(p(0)).Ad, t = Sonraki(l, p(0))
                    If l(t).Ad = "as" Then t = Sonraki(l, t)
                    ' Declaring a variable again in the same scope is silently skipped here, or
                    ' re-assigned when it has "= value". SQL Server rejects the batch because the
                    ' variable name has already been declared.
                    If Tablolar.ContainsKey(ad) OrElse (Degiskenler.ContainsKey(ad) AndAlso Not Parca(p(0), p(1)).Contains("=")) Then Continue For
                    If l(t).Ad = "table" Then
                        Sayac += 1
                        Dim tv = "tsql_tv" & Sayac & "_" & ad.Substring(1).ToLowerInvariant()
                        Tablolar(ad) = tv
                        Komut("CREATE TEMP TABLE " & tv & " " & Parca(Sonraki(l, t), p(1)))
                        Continue For
                    End If
                    Dim e = t
                    While e < p(1) AndAlso l(e).Metin <> "="
                        e = Sonraki(l, e)
                    End While
                    Dim v As New Degisken With {.Tip = Parca(t, e)}
                    Degiskenler(ad) = v
                    If e < p(1) Then v.Deger = Deger(Parca(Sonraki(l, e), p(1)), v.Tip)
                Next
            End Sub
            ' SELECT @a = x, @b = y FROM ...: each variable takes its value from the last row; no row leaves them as they were
            Private Sub SecAta(ByVal sec As Integer, ByVal bas As Integer, ByVal son As Integer)
                Dim d = 0, k = bas
                While k < son AndAlso Not (d = 0 AndAlso {"from", "where", "group", "order", "having", "union"}.Contains(l(k).Ad))
                    If l(k).Metin = "(" Then d += 1
                    If l(k).Metin = ")" Then d -= 1
                    k = Sonraki(l, k)
                End While
                Dim adlar As New List(Of String), liste As New List(Of String)
                For Each p In Virgulle(bas, k)
                    Dim ad = l(p(0)).Ad, v As Degisken = Nothing
                    If Not Degiskenler.TryGetValue(ad, v) Then Throw New InvalidOperationException("Must declare the scalar variable """ & ad & """.")
                    adlar.Add(ad)
                    liste.Add("CAST((" & Parca(Sonraki(l, Sonraki(l, p(0))), p(1)) & ") AS " & v.Tip & ")")
                Next
                Using c = Hazirla(Parca(sec, bas) & " " & String.Join(", ", liste) & " " & Parca(k, son)), r = c.ExecuteReader()
                    While r.Read()
                        For a = 0 To adlar.Count - 1
                            Degiskenler(adlar(a)).Deger = r.GetValue(a)
                        Next
                    End While
                End Using
            End Sub

            ' a name that may have its schema and database before it ([db].dbo.name): the last part; k moves past it
            Private Function AdOku(ByRef k As Integer) As String
                Dim ad = ""
                Do
                    ad = l(k).Ad : k = Sonraki(l, k)
                    If l(k).Metin <> "." Then Return ad
                    k = Sonraki(l, k)
                    If l(k).Metin = "." Then k = Sonraki(l, k)
                Loop
            End Function

            ' EXEC [dbo.]name @p = value [OUTPUT], ... or values in the parameters' order
            Private Sub Cagir(ByVal bas As Integer, ByVal son As Integer)
                Dim k = bas, donusDeg As String = Nothing
                If l(k).Ad.StartsWith("@") AndAlso l(Sonraki(l, k)).Metin = "=" Then donusDeg = l(k).Ad : k = Sonraki(l, Sonraki(l, k))
                Dim metin As Object, ad As String, argumanlar As List(Of Integer())
                If l(k).Metin = "(" Then
                    ' EXEC (@sql): the text runs as a batch of its own
                    ad = "" : metin = "AS " & CStr(Deger(Parca(k, son), "nvarchar(max)")) : argumanlar = New List(Of Integer())
                Else
                    ad = AdOku(k)
                    argumanlar = Virgulle(k, son)
                    If ad = "sp_executesql" Then
                        ' sp_executesql @statement, @params, @p1 = .., ...: the statement with its parameters, as a procedure of its own
                        metin = If(argumanlar.Count > 1, CStr(Deger(Parca(argumanlar(1)(0), argumanlar(1)(1)), "nvarchar(max)")), "") & " AS " &
                                CStr(Deger(Parca(argumanlar(0)(0), argumanlar(0)(1)), "nvarchar(max)"))
                        argumanlar.RemoveRange(0, Math.Min(2, argumanlar.Count))
                    Else
                        Using c As New NpgsqlCommand("SELECT metin FROM tsql_yordam WHERE ad = @ad", Baglanti, Islem)
                            c.Parameters.AddWithValue("ad", ad)
                            metin = c.ExecuteScalar()
                        End Using
                    End If
                End If
                If metin Is Nothing Then Throw New InvalidOperationException("Could not find stored procedure '" & ad & "'.")
                Dim y = Parcala(CStr(metin))
                Dim govde As Integer
                Dim prmler = YordamParametreleri(y, govde)
                Dim alt As New Toplu With {.Baglanti = Baglanti, .Islem = Islem, .BaglantiMetni = BaglantiMetni, .Sonuc = Sonuc}
                Dim ciktilar As New List(Of String())
                Dim sira = 0
                For Each p In argumanlar
                    Dim a = p(0), b = p(1), hedef As Parametre
                    ' A positional argument after a named one still takes the parameter at
                    ' position sira here. SQL Server requires every argument after the first named
                    ' one to be passed as @name = value.
                    If l(a).Ad.StartsWith("@") AndAlso l(Sonraki(l, a)).Metin = "=" Then
                        hedef = prmler.FirstOrDefault(Function(x) x.Ad = l(a).Ad)
                        If hedef Is Nothing Then Throw New InvalidOperationException(l(a).Metin & " is not a parameter for procedure " & ad & ".")
                        a = Sonraki(l, Sonraki(l, a))
                    Else
                        If sira >= prmler.Count Then Throw New InvalidOperationException("Procedure " & ad & " has too many arguments specified.")
                        hedef = prmler(sira)
                    End If
                    sira += 1
                    Dim o = Onceki(l, b)
                    If l(o).Ad = "output" OrElse l(o).Ad = "out" Then
                        b = o
                        ' OUTPUT on an argument for a parameter that is not declared OUTPUT is
                        ' silently ignored here; SQL Server raises an error for it.
                        If hedef.Cikti Then ciktilar.Add({hedef.Ad, l(a).Ad})
                    End If
                    If l(a).Ad = "default" Then Continue For
                    alt.Degiskenler(hedef.Ad) = New Degisken With {.Tip = hedef.Tip, .Deger = Deger(Parca(a, b), hedef.Tip)}
                Next
                For Each p In prmler
                    If alt.Degiskenler.ContainsKey(p.Ad) Then Continue For
                    If p.Varsayilan Is Nothing Then Throw New InvalidOperationException("Procedure or function '" & ad & "' expects parameter '" & p.Ad & "', which was not supplied.")
                    alt.Degiskenler(p.Ad) = New Degisken With {.Tip = p.Tip, .Deger = alt.Deger(p.Varsayilan, p.Tip)}
                Next
                alt.Yurut(y.GetRange(govde + 1, y.Count - govde - 1), CStr(metin))
                Islem = alt.Islem
                If Sonuc Is Nothing Then Sonuc = alt.Sonuc
                Etkilenen += alt.Etkilenen
                For Each c In ciktilar
                    Dim v As Degisken = Nothing
                    If Degiskenler.TryGetValue(c(1), v) Then v.Deger = Deger("@" & "tsql_cikti", v.Tip, alt.Degiskenler(c(0)))
                Next
                ' @r of EXEC @r = proc is always 0 in this stub; SQL Server gives it the
                ' procedure's RETURN value.
                If donusDeg IsNot Nothing AndAlso Degiskenler.ContainsKey(donusDeg) Then Degiskenler(donusDeg).Deger = 0
            End Sub
            ' a value of another scope converted to the type
            Private Function Deger(ByVal ad As String, ByVal tip As String, ByVal kaynak As Degisken) As Object
                Degiskenler(ad) = kaynak
                Try
                    Return Deger(ad, tip)
                Finally
                    Degiskenler.Remove(ad)
                End Try
            End Function
            ' the parameters of a procedure's text, [(] @p [AS] type [= default] [OUTPUT] [READONLY], ... [)], up to the AS before its body
            Private Shared Function YordamParametreleri(ByVal y As List(Of Jeton), ByRef govde As Integer) As List(Of Parametre)
                Dim r As New List(Of Parametre), son = 0, d = 0
                While son < y.Count - 1
                    If y(son).Metin = "(" Then d += 1
                    If y(son).Metin = ")" Then d -= 1
                    If d <= 0 AndAlso y(son).Ad = "as" AndAlso Not (son > 0 AndAlso y(son - 1).Ad.StartsWith("@")) Then Exit While
                    son += 1
                End While
                govde = son
                Dim bas = 0, bit = son
                If y(0).Metin = "(" Then bas = 1 : bit = Kapanis(y, 0)
                Dim parca As New List(Of Jeton)
                d = 0
                For k = bas To bit
                    If k < bit AndAlso y(k).Metin = "(" Then d += 1
                    If k < bit AndAlso y(k).Metin = ")" Then d -= 1
                    If k < bit AndAlso Not (d = 0 AndAlso y(k).Metin = ",") Then parca.Add(y(k)) : Continue For
                    If parca.Count = 0 Then Continue For
                    Dim p As New Parametre With {.Ad = parca(0).Ad}
                    parca.RemoveAt(0)
                    If parca.Count > 0 AndAlso parca(0).Ad = "as" Then parca.RemoveAt(0)
                    While parca.Count > 0 AndAlso {"output", "out", "readonly"}.Contains(parca(parca.Count - 1).Ad)
                        If parca(parca.Count - 1).Ad <> "readonly" Then p.Cikti = True
                        parca.RemoveAt(parca.Count - 1)
                    End While
                    Dim e = parca.FindIndex(Function(t) t.Metin = "=")
                    Dim Yaz = Function(a As Integer, b As Integer) String.Concat(parca.GetRange(a, b - a).Select(Function(t) t.Once & t.Metin)).Trim()
                    p.Tip = Yaz(0, If(e < 0, parca.Count, e))
                    If e >= 0 Then p.Varsayilan = Yaz(e + 1, parca.Count)
                    r.Add(p) : parca.Clear()
                Next
                Return r
            End Function

            ' CREATE PROCEDURE name ...: its text is kept for EXEC (ALTER replaces it; CREATE of a name that exists fails, as on SQL Server)
            Private Sub YordamYaz(ByVal bas As Integer, ByVal degistir As Boolean)
 
                Dim k = bas, ad = AdOku(k)
                If l(k).Metin = ";" Then k = Sonraki(l, k)
                Dim govde = Parca(k, l.Count - 1)
                Using c As New NpgsqlCommand(If(degistir, "INSERT INTO tsql_yordam (ad, metin) VALUES (@ad, @metin) ON CONFLICT (ad) DO UPDATE SET metin = excluded.metin",
                                                "INSERT INTO tsql_yordam (ad, metin) VALUES (@ad, @metin)"), Baglanti, Islem)
                    c.Parameters.AddWithValue("ad", ad)
                    c.Parameters.AddWithValue("metin", govde)
                    c.ExecuteNonQuery()
                End Using
            End Sub
            Private Sub YordamSil(ByVal bas As Integer)
                Dim varsa = l(bas).Ad = "if" AndAlso l(Sonraki(l, bas)).Ad = "exists"
                If varsa Then bas = Sonraki(l, Sonraki(l, bas))
                Dim ad = AdOku(bas)
                Using c As New NpgsqlCommand("DELETE FROM tsql_yordam WHERE ad = @ad", Baglanti, Islem)
                    c.Parameters.AddWithValue("ad", ad)
                    If c.ExecuteNonQuery() = 0 AndAlso Not varsa Then
                        Throw New InvalidOperationException("Cannot drop the procedure '" & ad & "', because it does not exist or you do not have permission.")
                    End If
                End Using
            End Sub

            ' BACKUP DATABASE name TO DISK = 'file' [WITH ...]: pg_dump writes the whole database (the connection's, by that name) into the file
            Private Sub Yedekle(ByVal bas As Integer, ByVal son As Integer)
                Dim b As New NpgsqlConnectionStringBuilder(PgArka(PgBaglanti(BaglantiMetni)))
                Dim k = Sonraki(l, bas)
                ' Only the connection's own database can be backed up here; SQL Server backs up
                ' any database on the server by name.
                If l(k).Ad <> b.Database.ToLowerInvariant() Then Throw New InvalidOperationException("Database '" & l(k).Ad & "' does not exist. Make sure that the name is entered correctly.")
                While k < son AndAlso l(k).Ad <> "disk"
                    k = Sonraki(l, k)
                End While
                k = Sonraki(l, Sonraki(l, k))
                Dim e = k
                While e < son AndAlso l(e).Ad <> "with"
                    e = Sonraki(l, e)
                End While
                Dim dosya = CStr(Deger(Parca(k, e), "nvarchar(max)"))
                ' a Windows path (C:\YEDEK\x.bak) falls on this machine's file system as MONO_IOMAP reads it
                If dosya.Length > 1 AndAlso dosya(1) = ":"c AndAlso IO.Path.DirectorySeparatorChar = "/"c Then dosya = dosya.Substring(2)
                dosya = dosya.Replace("\"c, IO.Path.DirectorySeparatorChar)
                Dim klasor = IO.Path.GetDirectoryName(IO.Path.GetFullPath(dosya))
                If Not IO.Directory.Exists(klasor) Then IO.Directory.CreateDirectory(klasor)
                Dim pgDump = "/usr/lib/postgresql/15/bin/pg_dump"
                If Not IO.File.Exists(pgDump) Then pgDump = "pg_dump"
                Dim bilgi As New ProcessStartInfo(pgDump, String.Format("-Fc -h {0} -p {1} -U {2} -f ""{3}"" {4}", b.Host, b.Port, b.Username, IO.Path.GetFullPath(dosya), b.Database)) With {
                    .UseShellExecute = False, .RedirectStandardError = True, .CreateNoWindow = True}
                bilgi.EnvironmentVariables("PGPASSWORD") = b.Password
                Using p = Process.Start(bilgi)
                    Dim hata = p.StandardError.ReadToEnd()
                    p.WaitForExit()
                    If p.ExitCode <> 0 Then Throw New InvalidOperationException("BACKUP DATABASE is terminating abnormally. " & hata.Trim())
                End Using
            End Sub
        End Class

        ' the result columns get back the spelling that the T-SQL text used (not that of a variable, nor the N of N'..')
        Private Shared Sub Adlandir(ByVal t As DataTable, ByVal sql As String)
            Dim adlar As New Dictionary(Of String, String)
            For Each m As Match In Regex.Matches(sql, "\[([^\]]+)\]|(?<![@\p{L}\d_])[\p{L}_][\p{L}\d_]*(?!['\p{L}\d_])")
                Dim ad = If(m.Groups(1).Success, m.Groups(1).Value, m.Value)
                adlar(ad.ToLowerInvariant()) = ad
            Next
            For Each c As DataColumn In t.Columns
                Dim ad As String = Nothing
                If adlar.TryGetValue(c.ColumnName, ad) Then c.ColumnName = ad
            Next
        End Sub
    End Class
End Namespace
