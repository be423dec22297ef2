' Stands in for the maker's library eyaz (module eyazdll4): connection values, data functions and value readers (on a table too, eyaz.XVeritabani),
' written from the program's callers; the T-SQL runs on PostgreSQL through stubs/sqlserver (SqlServer.Veritabani).
Imports System.Configuration
Imports System.Globalization
Imports SqlServer

Namespace eyaz
    Partial Public Module eyazdll4

        '---------------------------------------------------------------- bağlantılar
        ''' <summary>The program's SQL Server style connection string: appSettings "B_SQL" of the running exe's config.</summary>
        Public B_SQL As String = Ayar_Oku("B_SQL")
        ''' <summary>The web shop database (tbl_urun ...): appSettings "E_SQL"; empty when none is set.</summary>
        Public E_SQL As String = Ayar_Oku("E_SQL")
        ''' <summary>The kind of server the stored connection texts are for; handed to the helper programs and to sql_con_Text.</summary>
        Public SQL_TUR As String = If(Ayar_Oku("SQL_TUR") = "", "2005", Ayar_Oku("SQL_TUR"))
        ''' <summary>When set, the error rows handed to SQL_RC are marked as traces.</summary>
        Public SQL_Tracert As Boolean = False

        ''' <summary>The central web database: appSettings "WebConStr"; empty when none is set.</summary>
        Public Function WebConStr() As String
            Return Ayar_Oku("WebConStr")
        End Function

        Private Function Ayar_Oku(ByVal anahtar As String) As String
            Try
                Dim d As String = ConfigurationManager.AppSettings(anahtar)
                If d Is Nothing Then Return ""
                Return d
            Catch ex As Exception
                Return ""
            End Try
        End Function

        '---------------------------------------------------------------- SQL hataları
        ''' <summary>One failed statement: the program's SQL_Hatalarini_Yakala thread copies X_SQL_HATASI into SQL_RC.</summary>
        Public Class SQL_Hatalari
            Public Hata_Id As Long
            Public Hata_Kodu As String = ""
            Public Hata_Metni As String = ""
            Public Hata_SQL_Baglantisi As String = ""
            Public Hata_SQL_Cumlesi As String = ""
            Public Hata_SQL_Hata_SYNC As String = ""
            Public Sub Temizle()
                Hata_Id = 0
                Hata_Kodu = ""
                Hata_Metni = ""
                Hata_SQL_Baglantisi = ""
                Hata_SQL_Cumlesi = ""
                Hata_SQL_Hata_SYNC = ""
            End Sub
        End Class

        ''' <summary>The last failed statement (cleared by the reader).</summary>
        Public X_SQL_HATASI As New SQL_Hatalari
        Private Hata_Sayac As Long = 0

        Private Sub Hata_Yaz(ByVal baglanti As String, ByVal sql As String, ByVal ex As Exception, ByVal mesaj As Boolean)
            Hata_Sayac += 1
            Dim kod As String = ""
            Dim db As Common.DbException = TryCast(ex, Common.DbException)
            If db IsNot Nothing Then kod = db.ErrorCode.ToString
            SyncLock X_SQL_HATASI
                X_SQL_HATASI.Hata_Id = Hata_Sayac
                X_SQL_HATASI.Hata_Kodu = kod
                X_SQL_HATASI.Hata_Metni = ex.Message
                X_SQL_HATASI.Hata_SQL_Baglantisi = Baglanti_Adi(baglanti)
                X_SQL_HATASI.Hata_SQL_Cumlesi = sql
                X_SQL_HATASI.Hata_SQL_Hata_SYNC = Hata_Sayac & "-" & Now.Ticks
            End SyncLock
            Trace.WriteLine("SQL HATA: " & ex.Message & " :: " & sql)
            If mesaj Then MKUTU("SQL Hatası : " & ex.Message, "T", "Hata")
        End Sub

        ''' <summary>The connection string without its password, for the error list.</summary>
        Private Function Baglanti_Adi(ByVal baglanti As String) As String
            If baglanti Is Nothing Then Return ""
            Dim parca As New List(Of String)
            For Each p As String In baglanti.Split(";"c)
                If Not p.Trim.ToLowerInvariant.StartsWith("password") AndAlso Not p.Trim.ToLowerInvariant.StartsWith("pwd") Then parca.Add(p)
            Next
            Return String.Join(";", parca)
        End Function

        '---------------------------------------------------------------- veri fonksiyonları
        ''' <summary>Runs a query on B_SQL; the table is named ad. On an error the table is empty and X_SQL_HATASI tells why.
        ''' Callers also pass (connection, sql) and (connection, sql, mesaj) here: a first text that is a connection string is taken as one.</summary>
        Public Function SQL_TABLO(ByVal sql As String, Optional ByVal ad As String = "T", Optional ByVal mesaj As Boolean = False, Optional ByVal b2 As Boolean = False, Optional ByVal b3 As Boolean = False) As DataTable
            If Baglanti_Mi(sql) Then Return Tablo_Al(sql, ad, "T", mesaj)
            Return Tablo_Al(B_SQL, sql, ad, mesaj)
        End Function

        Public Function SQL_TABLO(ByVal baglanti As String, ByVal sql As String, ByVal ad As String) As DataTable
            Return Tablo_Al(baglanti, sql, ad, False)
        End Function

        Public Function SQL_TABLO(ByVal baglanti As String, ByVal sql As String, ByVal ad As String, ByVal mesaj As Boolean) As DataTable
            Return Tablo_Al(baglanti, sql, ad, mesaj)
        End Function

        Public Function SQL_TABLO(ByVal baglanti As String, ByVal sql As String, ByVal ad As String, ByVal mesaj As Boolean, ByVal b2 As Boolean, ByVal b3 As Boolean) As DataTable
            Return Tablo_Al(baglanti, sql, ad, mesaj)
        End Function

        ''' <summary>True when the text is a connection string (names a server or a database) rather than a statement.</summary>
        Private Function Baglanti_Mi(ByVal metin As String) As Boolean
            If metin Is Nothing OrElse metin.IndexOf("="c) < 0 Then Return False
            For Each parca As String In metin.Split(";"c)
                Dim e As Integer = parca.IndexOf("="c)
                If e < 0 Then Continue For
                Select Case parca.Substring(0, e).Trim.ToLowerInvariant
                    Case "data source", "server", "initial catalog", "database" : Return True
                End Select
            Next
            Return False
        End Function

        ''' <summary>Runs several queries on B_SQL into one DataSet: sorgular(1) gives table T1, sorgular(2) T2, ...; empty entries are skipped.</summary>
        Public Function SQL_TABLO(ByVal sorgular() As String, Optional ByVal mesaj As Boolean = False) As DataSet
            Dim ds As New DataSet
            For i As Integer = 0 To sorgular.Length - 1
                If sorgular(i) IsNot Nothing AndAlso sorgular(i).Trim <> "" Then ds.Tables.Add(Tablo_Al(B_SQL, sorgular(i), "T" & i, mesaj))
            Next
            Return ds
        End Function

        Public Function SQL_TABLO_2005(ByVal sql As String) As DataTable
            Return Tablo_Al(B_SQL, sql, "T", False)
        End Function

        Public Function SQL_TABLO_2005(ByVal baglanti As String, ByVal sql As String, Optional ByVal ad As String = "T", Optional ByVal mesaj As Boolean = False, Optional ByVal b2 As Boolean = False, Optional ByVal b3 As Boolean = False, Optional ByVal b4 As Boolean = False) As DataTable
            Return Tablo_Al(baglanti, sql, ad, mesaj)
        End Function

        ''' <summary>As SQL_TABLO_2005, never showing a message.</summary>
        Public Function SQL_TABLO_NoMsg(ByVal baglanti As String, ByVal sql As String, Optional ByVal ad As String = "T", Optional ByVal b1 As Boolean = False, Optional ByVal b2 As Boolean = False, Optional ByVal b3 As Boolean = False) As DataTable
            Return Tablo_Al(baglanti, sql, ad, False)
        End Function

        Private Function Tablo_Al(ByVal baglanti As String, ByVal sql As String, ByVal ad As String, ByVal mesaj As Boolean) As DataTable
            Dim tablo As DataTable
            Try
                tablo = Veritabani.Tablo(baglanti, sql)
            Catch ex As Exception
                Hata_Yaz(baglanti, sql, ex, mesaj)
                tablo = New DataTable
            End Try
            If ad IsNot Nothing AndAlso ad <> "" Then tablo.TableName = ad
            Return tablo
        End Function

        ''' <summary>Reads an Excel sheet through Jet OLEDB (Windows only); on any error the table is empty.</summary>
        Public Function SQL_TABLO_XLS(ByVal sql As String, ByVal dosya As String, ByVal baslikli As Boolean) As DataTable
            Dim tablo As New DataTable
            Dim baglanti As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dosya & ";Extended Properties=""Excel 8.0;HDR=" & If(baslikli, "Yes", "No") & ";IMEX=1"""
            Try
                Using da As New OleDb.OleDbDataAdapter(sql, baglanti)
                    da.Fill(tablo)
                End Using
            Catch ex As Exception
                Hata_Yaz(dosya, sql, ex, True)
            End Try
            Return tablo
        End Function

        ''' <summary>Runs a statement on B_SQL; False when it failed (X_SQL_HATASI tells why, a message when mesaj).
        ''' mesaj is taken as an Object because callers pass True/False and 1/0, which then do not also fit (connection, sql).</summary>
        Public Function SQL_KOS(ByVal sql As String, Optional ByVal mesaj As Object = True) As Boolean
            Return SQL_KOS_2005(B_SQL, sql, CBool(mesaj))
        End Function

        ''' <summary>The same on the given connection; callers also pass (connection, sql) alone.</summary>
        Public Function SQL_KOS(ByVal baglanti As String, ByVal sql As String, Optional ByVal mesaj As Boolean = True) As Boolean
            Return SQL_KOS_2005(baglanti, sql, mesaj)
        End Function

        ''' <summary>Runs an INSERT on the connection (B_SQL when empty) and gives the id it made; the number of rows when the table
        ''' has no identity; 0 when it failed.</summary>
        Public Function SQL_KOS_ID(ByVal sql As String, Optional ByVal mesaj As Boolean = True, Optional ByVal baglanti As String = "") As Long
            If baglanti Is Nothing OrElse baglanti = "" Then baglanti = B_SQL
            Try
                Using bag = Veritabani.Ac(baglanti)
                    Dim n As Integer = Veritabani.Komut(bag, sql).ExecuteNonQuery
                    Try
                        Dim id As Object = Veritabani.Komut(bag, "SELECT SCOPE_IDENTITY()").ExecuteScalar
                        If Sayi(id) > 0 Then Return CLng(Sayi(id))
                    Catch ex As Exception
                    End Try
                    Return n
                End Using
            Catch ex As Exception
                Hata_Yaz(baglanti, sql, ex, mesaj)
                Return 0
            End Try
        End Function

        Public Function SQL_KOS_2005(ByVal baglanti As String, ByVal sql As String, Optional ByVal mesaj As Boolean = True) As Boolean
            Try
                Veritabani.Calistir(baglanti, sql)
                Return True
            Catch ex As Exception
                Hata_Yaz(baglanti, sql, ex, mesaj)
                Return False
            End Try
        End Function

        '---------------------------------------------------------------- değer okuma
        ''' <summary>The cell of a DataTable, DataView, DataRow (satir ignored) or grid row; Nothing when it is missing.</summary>
        Friend Function Hucre(ByVal kaynak As Object, ByVal sira As Object, ByVal ad As Object) As Object
            Try
                Dim satir As Integer = CInt(Sayi(sira))
                Dim kolon As String = Metin(ad)
                If kaynak Is Nothing Then Return Nothing
                If TypeOf kaynak Is DataTable Then
                    Dim t As DataTable = kaynak
                    If satir < 0 OrElse satir >= t.Rows.Count OrElse Not t.Columns.Contains(kolon) Then Return Nothing
                    Return t.Rows(satir)(kolon)
                ElseIf TypeOf kaynak Is DataView Then
                    Dim v As DataView = kaynak
                    If satir < 0 OrElse satir >= v.Count OrElse Not v.Table.Columns.Contains(kolon) Then Return Nothing
                    Return v(satir)(kolon)
                ElseIf TypeOf kaynak Is DataRow Then
                    Dim r As DataRow = kaynak
                    If Not r.Table.Columns.Contains(kolon) Then Return Nothing
                    Return r(kolon)
                ElseIf TypeOf kaynak Is DataRowView Then
                    Return CType(kaynak, DataRowView)(kolon)
                ElseIf TypeOf kaynak Is DataGridView Then
                    Dim g As DataGridView = kaynak
                    If satir < 0 OrElse satir >= g.Rows.Count OrElse Not g.Columns.Contains(kolon) Then Return Nothing
                    Return g.Rows(satir).Cells(kolon).Value
                Else
                    ' a grid view (DevExpress stand-in): the value of the row handle
                    Return kaynak.GetRowCellValue(satir, kolon)
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>A cell as text; "" for NULL or a missing row/column. Dates read dd.MM.yyyy HH:mm:ss.</summary>
        Public Function NULA(ByVal kaynak As Object, ByVal satir As Object, ByVal kolon As Object) As String
            Return Metin(Hucre(kaynak, satir, kolon))
        End Function

        ''' <summary>A cell as a number; 0 for NULL, a missing row/column or text that is no number.</summary>
        Public Function NULN(ByVal kaynak As Object, ByVal satir As Object, ByVal kolon As Object) As Double
            Return Sayi(Hucre(kaynak, satir, kolon))
        End Function

        Public Function NULD(ByVal kaynak As Object, ByVal satir As Object, ByVal kolon As Object) As Double
            Return Sayi(Hucre(kaynak, satir, kolon))
        End Function

        Friend Function Metin(ByVal d As Object) As String
            If d Is Nothing OrElse IsDBNull(d) Then Return ""
            If TypeOf d Is Date Then Return CDate(d).ToString("dd.MM.yyyy HH:mm:ss", CultureInfo.InvariantCulture)
            If TypeOf d Is Double OrElse TypeOf d Is Decimal OrElse TypeOf d Is Single Then Return Convert.ToString(d, CultureInfo.InvariantCulture)
            Return d.ToString
        End Function

        Friend Function Sayi(ByVal d As Object) As Double
            If d Is Nothing OrElse IsDBNull(d) Then Return 0
            If TypeOf d Is Boolean Then Return If(CBool(d), 1, 0)
            If TypeOf d Is String Then
                Dim s As String = CStr(d).Trim
                If s = "" Then Return 0
                Dim n As Double
                If Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, n) Then Return n
                Return Val(s)
            End If
            Try
                Return Convert.ToDouble(d, CultureInfo.InvariantCulture)
            Catch ex As Exception
                Return 0
            End Try
        End Function

        ''' <summary>Doubles single quotes so the text fits inside N'...'.</summary>
        Public Function TIRNAK_TEM(ByVal s As Object) As String
            If s Is Nothing OrElse IsDBNull(s) Then Return ""
            Return CStr(s).Replace("'", "''")
        End Function

        Public Function TIRNAK(ByVal s As Object) As String
            Return TIRNAK_TEM(s)
        End Function

        ''' <summary>An amount as shown (1,234.50) back to plain digits for Val: the group separators and blanks go.</summary>
        Public Function V_SIL(ByVal s As Object) As String
            If s Is Nothing OrElse IsDBNull(s) Then Return "0"
            Dim t As String = CStr(s).Replace(",", "").Replace(" ", "").Trim
            If t = "" Then Return "0"
            Return t
        End Function

        ''' <summary>One column of the first row whose aranan column equals deger ("" when none).</summary>
        Public Function VT_BILGI(ByVal tablo As String, ByVal aranan As String, ByVal istenen As String, ByVal deger As Object) As String
            Return NULA(Tablo_Al_P(B_SQL, "SELECT " & istenen & " FROM " & tablo & " WHERE " & aranan & " = @DEGER", deger), 0, istenen)
        End Function

        ''' <summary>As VT_BILGI, as a number (0 when there is none).</summary>
        Public Function VT_BILGI_Double(ByVal tablo As String, ByVal aranan As String, ByVal istenen As String, ByVal deger As Object) As Double
            Return Sayi(VT_BILGI(tablo, aranan, istenen, deger))
        End Function

        ''' <summary>As VT_BILGI, reading the value through the dictionary (the text in L_LISAN).</summary>
        Public Function VT_BILGI_D(ByVal tablo As String, ByVal aranan As String, ByVal istenen As String, ByVal deger As Object) As String
            Return Sozlukde_Bul(VT_BILGI(tablo, aranan, istenen, deger), L_LISAN)
        End Function

        ''' <summary>The highest value of a column of a table (0 when the table is empty).</summary>
        Public Function VT_BILGI_MAX(ByVal tablo As String, ByVal kolon As String, Optional ByVal ad As String = "EB") As Double
            Return NULN(SQL_TABLO_2005(B_SQL, "SELECT MAX(" & kolon & ") AS EB FROM " & tablo, "T"), 0, "EB")
        End Function

        Private Function Tablo_Al_P(ByVal baglanti As String, ByVal sql As String, ByVal deger As Object) As DataTable
            Try
                Return Veritabani.Tablo(baglanti, sql, "@DEGER", If(deger Is Nothing, DBNull.Value, deger))
            Catch ex As Exception
                Hata_Yaz(baglanti, sql, ex, False)
                Return New DataTable
            End Try
        End Function

        ''' <summary>True when the file exists (a path alone is taken from the program's folder).</summary>
        Public Function VAR_MI(ByVal dosya As String) As Boolean
            If dosya Is Nothing OrElse dosya = "" Then Return False
            Return IO.File.Exists(dosya) OrElse IO.Directory.Exists(dosya)
        End Function

        ''' <summary>The next code after kod: its trailing number counts up (AB009 -> AB010); unused in tablo.a_kod.</summary>
        Public Function Kod_URET(ByVal kod As String, ByVal tablo As String) As String
            Return Kod_URET_2005(B_SQL, kod, tablo, "a_kod")
        End Function

        Public Function Kod_URET_2005(ByVal baglanti As String, ByVal kod As String, ByVal tablo As String, ByVal kolon As String) As String
            Dim onek As String = kod
            If onek Is Nothing Then onek = ""
            If onek = "" Then
                ' no code typed: continue from the highest code of the table
                Dim son As DataTable = SQL_TABLO_2005(baglanti, "SELECT MAX(" & kolon & ") AS EB FROM " & tablo, "T")
                onek = NULA(son, 0, "EB")
                If onek = "" Then onek = "0"
            End If
            Dim i As Integer = onek.Length
            While i > 0 AndAlso Char.IsDigit(onek(i - 1))
                i -= 1
            End While
            Dim bas As String = onek.Substring(0, i)
            Dim sayi As String = onek.Substring(i)
            Dim n As Long = If(sayi = "", 0, CLng(sayi))
            Dim genislik As Integer = Math.Max(sayi.Length, 1)
            For deneme As Integer = 1 To 100000
                n += 1
                Dim yeni As String = bas & n.ToString.PadLeft(genislik, "0"c)
                Dim t As DataTable
                Try
                    t = Veritabani.Tablo(baglanti, "SELECT COUNT(*) AS EB FROM " & tablo & " WHERE " & kolon & " = @KOD", "@KOD", yeni)
                Catch ex As Exception
                    Hata_Yaz(baglanti, "SELECT COUNT(*) FROM " & tablo, ex, False)
                    Return yeni
                End Try
                If NULN(t, 0, "EB") = 0 Then Return yeni
            Next
            Return kod
        End Function

        ''' <summary>A program parameter: tbl_parametre.a_deger of a_prmid for a user (-1: the general one); "" when unset.</summary>
        Public Function Parametre(ByVal kullanici As Object, ByVal kod As String) As String
            Dim t As DataTable
            Try
                t = Veritabani.Tablo(B_SQL, "SELECT a_deger FROM tbl_parametre WHERE a_userid = @USERID AND a_prmid = @PRMID", "@USERID", CLng(Val(kullanici)), "@PRMID", kod)
            Catch ex As Exception
                Hata_Yaz(B_SQL, "tbl_parametre " & kod, ex, False)
                Return ""
            End Try
            Return NULA(t, 0, "a_deger")
        End Function

        ''' <summary>Rounds an amount to the given number of decimals (half away from zero).</summary>
        Public Function kurus(ByVal tutar As Object, Optional ByVal basamak As Integer = 2) As Double
            Return Math.Round(Sayi(tutar), basamak, MidpointRounding.AwayFromZero)
        End Function

    End Module
End Namespace

Namespace eyaz.XVeritabani
    ''' <summary>The value readers called on a table (tablo.NULA(satir, kolon)), for the files that import eyaz.XVeritabani.</summary>
    Public Module Tablo_Okuma
        ''' <summary>As eyazdll4.NULA, untyped: its callers hand the text to DateAdd/DateDiff as a date.</summary>
        <Runtime.CompilerServices.Extension()>
        Public Function NULA(ByVal tablo As DataTable, ByVal satir As Object, ByVal kolon As Object) As Object
            Return eyazdll4.Metin(eyazdll4.Hucre(tablo, satir, kolon))
        End Function

        <Runtime.CompilerServices.Extension()>
        Public Function NULN(ByVal tablo As DataTable, ByVal satir As Object, ByVal kolon As Object) As Double
            Return eyazdll4.Sayi(eyazdll4.Hucre(tablo, satir, kolon))
        End Function
    End Module
End Namespace
