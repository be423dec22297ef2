' Stand-in for the eyaz library's sinifdb: creates a firm's or period's tables from the schema files that
' ship beside the program (Veritabani\firma.sql, donem.sql, genel.sql, their prefix left open as tbl_FFF_
' and tbl_FFF_PP_), and sets the number counters (maxid) from the rows that are there; the SQL runs through
' stubs/sqlserver (SqlServer.Veritabani).
Imports System.IO
Imports System.Text.RegularExpressions
Imports SqlServer

Namespace eyaz

    Partial Public Module eyazdll4

        Public Class sinifdb

            ''' <summary>The folder of the schema files: Veritabani beside the program.</summary>
            Public Shared Sema_Klasoru As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Veritabani")

            Private Shared ReadOnly Tablo_Adi As New Regex("^\s*(?:CREATE\s+TABLE|INSERT\s+INTO|ALTER\s+TABLE|CREATE\s+(?:UNIQUE\s+)?(?:NONCLUSTERED\s+|CLUSTERED\s+)?INDEX\s+\S+\s+ON)\s+(?:\[?dbo\]?\.)?\[?(\w+)\]?",
                                                         RegexOptions.IgnoreCase Or RegexOptions.Multiline)

            ''' <summary>True when the table is in the database.</summary>
            Public Shared Function Tablo_Var(ByVal tablo As String) As Boolean
                Dim t = Veritabani.Tablo(B_SQL, "SELECT table_name FROM information_schema.tables WHERE LOWER(table_name) = LOWER(@T)", "@T", tablo)
                Return t.Rows.Count > 0
            End Function

            ''' <summary>
            ''' Runs the batches (split at GO) of a schema file with its prefix tokens replaced; a table that is
            ''' there already is left as it is, with its seed rows. Only = a table name: that table's batches alone.
            ''' </summary>
            Private Shared Function Sema_Calistir(ByVal dosya As String, ByVal degisim As Dictionary(Of String, String), Optional ByVal Yalniz As String = "") As Boolean
                Dim yol As String = Path.Combine(Sema_Klasoru, dosya)
                If Not File.Exists(yol) Then MKUTU("Veritabanı şeması bulunamadı: " & yol, "T", "Uyarı") : Return False
                Dim metin As String = File.ReadAllText(yol)
                For Each d In degisim
                    metin = metin.Replace(d.Key, d.Value)
                Next
                Dim yeni As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                Dim var As New Dictionary(Of String, Boolean)(StringComparer.OrdinalIgnoreCase)
                Dim tamam As Boolean = True
                For Each parca In Regex.Split(metin, "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                    Dim komut As String = String.Join(vbLf, parca.Split({vbCrLf, vbLf}, StringSplitOptions.None).Where(Function(s) Not s.TrimStart.StartsWith("--"))).Trim
                    If komut = "" Then Continue For
                    Dim m = Tablo_Adi.Match(komut)
                    If m.Success Then
                        Dim ad As String = m.Groups(1).Value
                        If Yalniz <> "" AndAlso Not ad.Equals(Yalniz, StringComparison.OrdinalIgnoreCase) Then Continue For
                        If komut.TrimStart.StartsWith("CREATE TABLE", StringComparison.OrdinalIgnoreCase) Then
                            If Not var.ContainsKey(ad) Then var(ad) = Tablo_Var(ad)
                            If var(ad) Then Continue For
                            yeni.Add(ad)
                        ElseIf Not yeni.Contains(ad) Then
                            Continue For
                        End If
                    ElseIf Yalniz <> "" Then
                        Continue For
                    End If
                    Try
                        Veritabani.Calistir(B_SQL, komut)
                    Catch ex As Exception
                        tamam = False
                        Hata_Yaz(B_SQL, komut, ex, False)
                    End Try
                Next
                Return tamam
            End Function

            ''' <summary>Creates the tables of firm FFF (the three-digit code) that are missing.</summary>
            Public Function db_FIRMA(ByVal Firma As String) As Boolean
                Return Sema_Calistir("firma.sql", New Dictionary(Of String, String) From {{"tbl_FFF_", "tbl_" & Firma & "_"}})
            End Function

            ''' <summary>Creates the tables of period PP of firm FFF that are missing (and the firm's own, when the firm is new).</summary>
            Public Function db_DONEM(ByVal Firma As String, ByVal Donem As String) As Boolean
                Dim f As Boolean = db_FIRMA(Firma)
                Return Sema_Calistir("donem.sql", New Dictionary(Of String, String) From {{"tbl_FFF_PP_", "tbl_" & Firma & "_" & Donem & "_"}, {"tbl_FFF_", "tbl_" & Firma & "_"}}) AndAlso f
            End Function

            ''' <summary>
            ''' Gives a new period the document types (the rows of its maxid: a_tur group, a_id type, a_adi, a_deger,
            ''' a_gc, a_kod) of the firm's latest other period that has them, each counter starting again at 0.
            ''' </summary>
            Public Function tur_olustur(ByVal Firma As String, ByVal Donem As String) As Boolean
                Dim per As String = "tbl_" & Firma & "_" & Donem & "_"
                Try
                    If Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & per & "maxid").Rows.Count > 0 Then Return True
                    Dim kaynaklar = Veritabani.Tablo(B_SQL, "SELECT table_name FROM information_schema.tables WHERE LOWER(table_name) LIKE LOWER(@T) ORDER BY table_name DESC",
                                                     "@T", "tbl_" & Firma & "%maxid")
                    Dim donem_tablosu As New Regex("^tbl_" & Regex.Escape(Firma) & "_\d\d_maxid$", RegexOptions.IgnoreCase)
                    For Each r As DataRow In kaynaklar.Rows
                        Dim kaynak As String = CStr(r(0))
                        If Not donem_tablosu.IsMatch(kaynak) OrElse kaynak.Equals(per & "maxid", StringComparison.OrdinalIgnoreCase) Then Continue For
                        Dim t = Veritabani.Tablo(B_SQL, "SELECT * FROM " & kaynak)
                        If t.Rows.Count = 0 Then Continue For
                        For Each satir As DataRow In t.Rows
                            Dim a As New Dictionary(Of String, Object)
                            For Each c As DataColumn In t.Columns
                                a(c.ColumnName) = If(c.ColumnName.Equals("a_max", StringComparison.OrdinalIgnoreCase), CObj(0), satir(c))
                            Next
                            Kayit.Ekle(per & "maxid", a)
                        Next
                        Return True
                    Next
                    Return True
                Catch ex As Exception
                    Hata_Yaz(B_SQL, "tur_olustur " & per, ex, False)
                    Return False
                End Try
            End Function

            ''' <summary>Raises a counter row of a maxid table to at least the given number.</summary>
            Private Shared Sub Sayac_Ayarla(ByVal tablo As String, ByVal id As Long, ByVal tur As String, ByVal enbuyuk As Long, ByVal kart As Boolean)
                Dim sart As String = " WHERE a_id = @I" & If(kart, " AND a_tur = @T", "")
                Dim n = Veritabani.Tablo(B_SQL, "SELECT a_max FROM " & tablo & sart, "@I", id, "@T", tur)
                If n.Rows.Count = 0 Then
                    Veritabani.Calistir(B_SQL, "INSERT INTO " & tablo & " (a_id, a_tur, a_max) VALUES (@I, @T, @M)", "@I", id, "@T", tur, "@M", enbuyuk)
                ElseIf NULD(n, 0, "a_max") < enbuyuk Then
                    Veritabani.Calistir(B_SQL, "UPDATE " & tablo & " SET a_max = @M" & sart, "@M", enbuyuk, "@I", id, "@T", tur)
                End If
            End Sub

            ' the card counters (their numbers in the firm's maxid rows of a_tur KART) and the tables of the cards
            Private Shared ReadOnly Kart_Tablolari As New Dictionary(Of Integer, String) From {
                {1, "stok"}, {2, "cari"}, {3, "ambar"}, {4, "banka"}, {11, "faturatur"}, {12, "harekettur"}, {13, "stoktur"},
                {20, "sube"}, {21, "muhpln"}, {23, "yazar"}, {24, "yayinevi"}, {25, "malitablo"}}

            ''' <summary>Sets the firm's card counters to the highest ids of its card tables.</summary>
            Public Function kart_id_max(ByVal tfrm As String) As Boolean
                Try
                    For Each k In Kart_Tablolari
                        If Not Tablo_Var(tfrm & k.Value) Then Continue For
                        Dim m = Veritabani.Tablo(B_SQL, "SELECT MAX(a_id) AS M FROM " & tfrm & k.Value)
                        Sayac_Ayarla(tfrm & "maxid", k.Key, "KART", CLng(NULN(m, 0, "M")), True)
                    Next
                    Return True
                Catch ex As Exception
                    Hata_Yaz(B_SQL, "kart_id_max " & tfrm, ex, False)
                    Return False
                End Try
            End Function

            ''' <summary>Sets the period's document counters to the highest numbers of each type in its document tables.</summary>
            Public Function islem_id_max(ByVal tper As String) As Boolean
                Try
                    Dim enbuyuk As New Dictionary(Of Long, Long)
                    For Each t In {"stkhmas", "sipmas", "nakitgc", "csbmas", "muhmas", "uretimgc", "depistmas", "mizmas"}
                        If Not Tablo_Var(tper & t) Then Continue For
                        Dim satirlar As DataTable
                        Try
                            satirlar = Veritabani.Tablo(B_SQL, "SELECT a_tur, MAX(a_id) AS M FROM " & tper & t & " GROUP BY a_tur")
                        Catch ex As Exception
                            Continue For ' a table without a_tur/a_id numbers no documents
                        End Try
                        For Each r As DataRow In satirlar.Rows
                            If IsDBNull(r(0)) OrElse IsDBNull(r(1)) OrElse Not IsNumeric(r(0)) Then Continue For
                            Dim tur As Long = CLng(r(0)), m As Long = CLng(r(1))
                            If Not enbuyuk.ContainsKey(tur) OrElse enbuyuk(tur) < m Then enbuyuk(tur) = m
                        Next
                    Next
                    For Each e In enbuyuk
                        Sayac_Ayarla(tper & "maxid", e.Key, "FIS", e.Value, False)
                    Next
                    Return True
                Catch ex As Exception
                    Hata_Yaz(B_SQL, "islem_id_max " & tper, ex, False)
                    Return False
                End Try
            End Function

            ''' <summary>Makes sure the shared invoice buffer table tbl_fatklm is there (from genel.sql).</summary>
            Public Function GENEL_tbl_fatklm() As Boolean
                Try
                    If Tablo_Var("tbl_fatklm") Then Return True
                    Sema_Calistir("genel.sql", New Dictionary(Of String, String), "tbl_fatklm")
                    Return Tablo_Var("tbl_fatklm")
                Catch ex As Exception
                    Return False
                End Try
            End Function
        End Class

    End Module

End Namespace
