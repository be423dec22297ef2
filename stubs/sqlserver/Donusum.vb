' Stands in for SQL Server: more of the T-SQL to PostgreSQL rewrite of Veritabani.Cevir (see stubs/sqlserver/README.md):
' UPDATE/DELETE naming their target by an alias of the FROM clause, STUFF((SELECT .. FOR XML PATH('')), ..), values that
' SQL Server converts where they are compared, the order in which SQL Server gives a table's rows (its clustered key), and
' DROP VIEW, which leaves the views built on the dropped one to work again once it is back.
Imports System.Data.Common
Imports Npgsql

Namespace SqlServer
    Partial Public NotInheritable Class Veritabani
        ' DROP VIEW v leaves the views built on v waiting for CREATE VIEW to build them again, as SQL Server keeps them (kurulum.sql)
        Private Shared Sub Gorunum(ByVal l As List(Of Jeton))
            For i = 0 To l.Count - 2
                Dim n = Sonraki(l, i)
                If l(n).Ad <> "view" Then Continue For
                If l(i).Ad = "drop" Then
                    Dim a = Sonraki(l, n)
                    l(i).Metin = "CALL tsql_gorunum_sil('" & l(a).Metin.Replace("'", "''") & "')" : l(i).Ad = ""
                    Sil(l, n, a)
                ElseIf l(i).Ad = "create" Then
                    l(l.Count - 1).Metin = "; CALL tsql_gorunum_bagla()"
                End If
            Next
        End Sub
        ' tokens for a piece of text, to go into a token list
        Private Shared Function Jetonlar(ByVal metin As String) As List(Of Jeton)
            Dim l = Parcala(metin)
            l.RemoveAt(l.Count - 1)
            If l.Count > 0 Then l(0).Once = " "
            Return l
        End Function
        ' the end of the statement that begins at i: a ";", a closing ")" or the word that begins another statement
        Private Shared Function DeyimSonu(ByVal l As List(Of Jeton), ByVal i As Integer) As Integer
            Dim d = 0, k = Sonraki(l, i)
            While k < l.Count - 1
                If l(k).Metin = "(" Then d += 1
                If l(k).Metin = ")" Then d -= 1
                If d < 0 OrElse (d = 0 AndAlso (l(k).Metin = ";" OrElse l(k).Ad = "go" OrElse l(k).Ad = "select" OrElse Baslar.Contains(l(k).Ad))) Then Exit While
                k = Sonraki(l, k)
            End While
            Return k
        End Function

        ' UPDATE a SET .. FROM t a JOIN ..  and  DELETE a FROM t a JOIN ..: PostgreSQL names the target table once, so the target
        ' becomes t AS tsql_h, the FROM stays as it is, and the row is the same one (ctid) as that of a in the FROM
        Private Shared Sub Hedef(ByVal l As List(Of Jeton))
            For i = 0 To l.Count - 2
                If l(i).Ad <> "update" AndAlso l(i).Ad <> "delete" Then Continue For
                If {"on", "for", "of", ","}.Contains(OncekiAd(l, i)) Then Continue For
                Dim n = Sonraki(l, i)
                If l(n).Ad = "" OrElse l(n).Ad = "from" OrElse l(n).Ad = "top" Then Continue For
                Dim s = Sonraki(l, n)
                If l(n).Ad = "dbo" AndAlso l(s).Metin = "." Then n = Sonraki(l, s) : s = Sonraki(l, n)
                If l(s).Ad <> If(l(i).Ad = "update", "set", "from") Then Continue For
                Dim son = DeyimSonu(l, n), f = s, d = 0, nerede = -1
                If l(i).Ad = "update" Then
                    f = -1
                    For k = s To son - 1
                        If l(k).Metin = "(" Then d += 1
                        If l(k).Metin = ")" Then d -= 1
                        If d = 0 AndAlso l(k).Ad = "from" AndAlso f < 0 Then f = k
                    Next
                    If f < 0 Then Continue For
                End If
                ' the table of the target in the FROM clause: "t a", "t AS a", or t itself
                Dim x = l(n).Ad, tablo = -1
                d = 0
                For k = f + 1 To son - 1
                    If l(k).Metin = "(" Then d += 1
                    If l(k).Metin = ")" Then d -= 1
                    If d = 0 AndAlso l(k).Ad = "where" Then nerede = k
                    If d <> 0 OrElse l(k).Ad <> x OrElse tablo >= 0 OrElse l(Sonraki(l, k)).Metin = "." Then Continue For
                    Dim o = Onceki(l, k)
                    If l(o).Ad = "as" Then o = Onceki(l, o)
                    If {"from", "join", ","}.Contains(OncekiAd(l, k)) Then
                        tablo = k
                    ElseIf l(o).Ad <> "" AndAlso Not {"from", "join", "on", "and", "or", "where", "inner", "left", "right", "outer", "cross"}.Contains(l(o).Ad) Then
                        tablo = o
                    End If
                Next
                If tablo < 0 Then Continue For
                If l(i).Ad = "update" Then
                    ' SET a.x = ..: PostgreSQL takes the column alone
                    d = 0
                    Dim bas = True
                    For k = Sonraki(l, s) To f - 1
                        If l(k).Metin = "" Then Continue For
                        If d = 0 AndAlso bas AndAlso l(Sonraki(l, k)).Metin = "." Then Sil(l, k, Sonraki(l, k))
                        bas = False
                        If l(k).Metin = "(" Then d += 1
                        If l(k).Metin = ")" Then d -= 1
                        If d = 0 AndAlso l(k).Metin = "," Then bas = True
                    Next
                    ' UPDATE t SET .. FROM t WHERE ..: a FROM of the target alone is the target itself, so it goes
                    If tablo = Sonraki(l, f) AndAlso {nerede, son}.Contains(Sonraki(l, tablo)) Then Sil(l, f, tablo) : Continue For
                Else
                    l(i).Metin &= " FROM" : l(f).Metin = "USING" : l(f).Ad = "using"
                End If
                Dim esit = "tsql_h.ctid = " & x & ".ctid"
                If nerede >= 0 Then
                    l(nerede).Metin = "WHERE " & esit & " AND ("
                    l.Insert(son, New Jeton("", ")"))
                Else
                    l.Insert(son, New Jeton(" ", "WHERE " & esit))
                End If
                l(n).Metin = l(tablo).Metin & " AS tsql_h" : l(n).Ad = ""
            Next
        End Sub

        ' STUFF((SELECT ', ' + x FROM .. FOR XML PATH('')), 1, 1, ''): the rows of the inner SELECT joined into one text
        ' (XML's &, < and > written as entities, as SQL Server writes them); STUFF itself is in kurulum.sql
        Private Shared Sub Xml(ByVal l As List(Of Jeton))
            For i = l.Count - 2 To 0 Step -1
                If l(i).Ad <> "for" OrElse l(Sonraki(l, i)).Ad <> "xml" Then Continue For
                ' the "(" of the subquery that holds this FOR XML
                Dim d = 0, a = -1
                For k = i - 1 To 0 Step -1
                    If l(k).Metin = ")" Then d += 1
                    If l(k).Metin = "(" Then
                        If d = 0 Then a = k : Exit For
                        d -= 1
                    End If
                Next
                If a < 0 OrElse l(Sonraki(l, a)).Ad <> "select" Then Continue For
                Dim c = Kapanis(l, a)
                Sil(l, i, c - 1)
                l.InsertRange(c, Jetonlar(") AS tsql_xml (x)"))
                l.InsertRange(a + 1, Jetonlar("SELECT string_agg(replace(replace(replace(x::text, '&', '&amp;'), '<', '&lt;'), '>', '&gt;'), '') FROM ("))
            Next
        End Sub

        ' '' and a time alone ('10:20:30') compared with a column are text, so that the operators of kurulum.sql read them
        ' as SQL Server does (0, 1900-01-01, that time on 1900-01-01)
        Private Shared Sub Karsilastir(ByVal l As List(Of Jeton))
            Dim Saat As New Text.RegularExpressions.Regex("^'\s*(\d{1,2}:\d{1,2}(:\d{1,2}([.,]\d*)?)?)?\s*'$")
            For i = 0 To l.Count - 2
                If Not Saat.IsMatch(l(i).Metin) Then Continue For
                Dim o = Onceki(l, i), n = Sonraki(l, i)
                If (o >= 0 AndAlso {"=", "<>", "!=", "<", ">", "<=", ">="}.Contains(l(o).Metin)) OrElse
                   {"=", "<>", "!=", "<", ">", "<=", ">="}.Contains(l(n).Metin) Then l(i).Metin &= "::text"
            Next
        End Sub

        ' the key that SQL Server keeps a table's rows in (its clustered index, else its primary key), per table
        Private Shared ReadOnly Anahtarlar As New Dictionary(Of String, String)
        ' SELECT columns FROM one table [WHERE ..] without ORDER BY: SQL Server gives the rows in the order of the clustered key,
        ' PostgreSQL puts an updated row last; the key's order is written out where the table has one
        Private Shared Function KumeSirasi(ByVal baglanti As DbConnection, ByVal sql As String) As String
            Dim l = Parcala(sql)
            If l.Count < 4 OrElse l(0).Ad <> "select" Then Return sql
            Dim i = 1, tablo = ""
            While i < l.Count - 1 AndAlso l(i).Ad <> "from"
                If Not (l(i).Ad <> "" AndAlso Not Ayrilmis.Contains(l(i).Ad) OrElse {",", ".", "*"}.Contains(l(i).Metin) OrElse l(i).Ad = "as") Then Return sql
                i += 1
            End While
            If i >= l.Count - 2 Then Return sql
            tablo = l(i + 1).Ad
            For k = i + 2 To l.Count - 2
                If l(k).Metin = ";" OrElse l(k).Metin = "," OrElse {"join", "order", "group", "union", "having", "top", "distinct", "for", "into", "except", "intersect"}.Contains(l(k).Ad) Then Return sql
            Next
            If tablo = "" OrElse tablo = "dbo" OrElse l(i + 2).Metin = "." Then Return sql
            Dim anahtar As String = Nothing
            SyncLock Anahtarlar
                If Not Anahtarlar.TryGetValue(tablo, anahtar) Then
                    Using k As New NpgsqlCommand("SELECT string_agg(quote_ident(a.attname), ', ' ORDER BY array_position(x.indkey::int2[], a.attnum)) " &
                        "FROM (SELECT * FROM pg_index WHERE indrelid = to_regclass(@t) AND (indisclustered OR indisprimary) ORDER BY indisclustered DESC LIMIT 1) x " &
                        "JOIN pg_attribute a ON a.attrelid = x.indrelid AND a.attnum = ANY (x.indkey)", CType(baglanti, NpgsqlConnection))
                        k.Parameters.AddWithValue("t", tablo)
                        anahtar = If(TryCast(k.ExecuteScalar(), String), "")
                    End Using
                    Anahtarlar(tablo) = anahtar
                End If
            End SyncLock
            Return If(anahtar = "", sql, sql & " ORDER BY " & anahtar)
        End Function
    End Class
End Namespace
