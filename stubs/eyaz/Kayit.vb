' Stand-in for the eyaz library: the parameterised row writer that its document classes (TERS_ISLEM, the
' dekont classes, X_Fatura, X_Siparis, ...) share; the SQL runs through stubs/sqlserver (SqlServer.Veritabani).
Imports SqlServer

Namespace eyaz

    Friend Module Kayit

        ''' <summary>A date value for a column: what TTAR reads as a date, else NULL.</summary>
        Friend Function Tarih(ByVal d As Object) As Object
            Dim t As Date
            If eyazdll4.TTAR.Coz(d, t) Then Return t.Date
            Return DBNull.Value
        End Function

        ''' <summary>The stamp columns (a_cuser/a_cdate/a_ctime and a_muser/a_mdate/a_mtime) of a new or changed row.</summary>
        Friend Sub Damga(ByVal alanlar As Dictionary(Of String, Object), ByVal yeni As Boolean)
            Dim kul As Object = Val(eyazdll4.KUL.KOD)
            Dim saat As String = eyazdll4.TTAR.SAAT()
            If yeni Then
                alanlar("a_cuser") = kul : alanlar("a_cdate") = Date.Today : alanlar("a_ctime") = saat
            End If
            alanlar("a_muser") = kul : alanlar("a_mdate") = Date.Today : alanlar("a_mtime") = saat
        End Sub

        Private Function Prm(ByVal alanlar As Dictionary(Of String, Object), ByVal ek As Object()) As Object()
            Dim p As New List(Of Object)
            For Each a In alanlar
                p.Add("@" & a.Key)
                p.Add(If(a.Value, DBNull.Value))
            Next
            If ek IsNot Nothing Then p.AddRange(ek)
            Return p.ToArray
        End Function

        Private ReadOnly Kolon_Onbellek As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)

        ''' <summary>
        ''' Leaves out the columns that the table does not have (a document class fills every column its kind of
        ''' document can hold, the schema holds those that the program's queries use), and gives a number or date
        ''' column a value of its type when a text is handed to it.
        ''' </summary>
        Private Function Suz(ByVal tablo As String, ByVal alanlar As Dictionary(Of String, Object)) As Dictionary(Of String, Object)
            Dim k As Dictionary(Of String, String) = Nothing
            If Not Kolon_Onbellek.TryGetValue(tablo, k) Then
                k = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                Try
                    For Each r As DataRow In Veritabani.Tablo(eyazdll4.B_SQL, "SELECT column_name, data_type FROM information_schema.columns WHERE LOWER(table_name) = LOWER(@T)", "@T", tablo).Rows
                        k(CStr(r(0))) = LCase(CStr(r(1)))
                    Next
                Catch ex As Exception
                End Try
                If k.Count > 0 Then Kolon_Onbellek(tablo) = k
            End If
            If k.Count = 0 Then Return alanlar
            Dim kalan As New Dictionary(Of String, Object)
            For Each a In alanlar
                Dim tip As String = Nothing
                If Not k.TryGetValue(a.Key, tip) Then Continue For
                Dim d As Object = a.Value
                If TypeOf d Is String Then
                    If tip.Contains("int") OrElse tip.Contains("double") OrElse tip.Contains("numeric") OrElse tip.Contains("real") Then
                        d = If(Trim(CStr(d)) = "", CObj(0), CObj(Val(CStr(d))))
                    ElseIf tip.Contains("timestamp") OrElse tip = "date" Then
                        d = Tarih(d)
                    End If
                End If
                kalan(a.Key) = d
            Next
            Return kalan
        End Function

        ''' <summary>INSERT INTO tablo (columns) VALUES (@columns); the count of rows written.</summary>
        Friend Function Ekle(ByVal tablo As String, ByVal alanlar As Dictionary(Of String, Object)) As Integer
            alanlar = Suz(tablo, alanlar)
            Dim sql As String = "INSERT INTO " & tablo & " (" & String.Join(", ", alanlar.Keys) & ") VALUES (" &
                String.Join(", ", alanlar.Keys.Select(Function(k) "@" & k)) & ")"
            Return Veritabani.Calistir(eyazdll4.B_SQL, sql, Prm(alanlar, Nothing))
        End Function

        ''' <summary>UPDATE tablo SET columns WHERE sart (sart's own parameters in ek); the count of rows changed.</summary>
        Friend Function Guncelle(ByVal tablo As String, ByVal alanlar As Dictionary(Of String, Object), ByVal sart As String, ByVal ParamArray ek As Object()) As Integer
            alanlar = Suz(tablo, alanlar)
            If alanlar.Count = 0 Then Return 0
            Dim sql As String = "UPDATE " & tablo & " SET " & String.Join(", ", alanlar.Keys.Select(Function(k) k & " = @" & k)) & " WHERE " & sart
            Return Veritabani.Calistir(eyazdll4.B_SQL, sql, Prm(alanlar, ek))
        End Function

        Friend Function Sil(ByVal tablo As String, ByVal sart As String, ByVal ParamArray ek As Object()) As Integer
            Return Veritabani.Calistir(eyazdll4.B_SQL, "DELETE FROM " & tablo & " WHERE " & sart, ek)
        End Function

        Friend Function Oku(ByVal sql As String, ByVal ParamArray ek As Object()) As DataTable
            Return Veritabani.Tablo(eyazdll4.B_SQL, sql, ek)
        End Function

        ''' <summary>The next number of a document type from the period's maxid table.</summary>
        Friend Function Yeni_No(ByVal tur As Long) As Long
            Return eyazdll4.max_id.Sayac(eyazdll4.B_SQL, eyazdll4.KUL.tper & "maxid", tur, "FIS", 1)
        End Function

        ''' <summary>
        ''' One next number for several voucher types of the period's nakitgc, free in each: every type's counter is raised
        ''' to it, so none hands it out again (a card sale and its customer voucher share it).
        ''' </summary>
        Friend Function Ortak_No(ByVal ParamArray turler As Long()) As Long
            Dim no As Long = 0, ayni As Integer = 0, i As Integer = 0
            Do While ayni < turler.Length
                Dim n As Long = eyazdll4.max_id.Sayac(eyazdll4.B_SQL, eyazdll4.KUL.tper & "maxid", turler(i), "FIS", 1, eyazdll4.KUL.tper & "nakitgc", " WHERE a_tur = @ID", no)
                If n = 0 Then Return 0
                ayni = If(n = no, ayni + 1, 1) : no = n
                i = (i + 1) Mod turler.Length
            Loop
            Return no
        End Function

        Friend Function Hucre(ByVal t As DataTable, ByVal kolon As String) As Object
            If t Is Nothing OrElse t.Rows.Count = 0 OrElse Not t.Columns.Contains(kolon) Then Return Nothing
            Dim d As Object = t.Rows(0)(kolon)
            If IsDBNull(d) Then Return Nothing
            Return d
        End Function

    End Module

End Namespace
