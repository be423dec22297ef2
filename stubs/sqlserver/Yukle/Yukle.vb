' Stands in for SQL Server's script tools (sqlcmd): loads a T-SQL file into the PostgreSQL stand-in through
' Veritabani, one GO batch at a time. baslat.sh runs it for the schema files of src/Veritabani.
'   mono Yukle.exe <connection string> <file.sql> [old=new ...]   (old=new: text replaced first, e.g. a table prefix)
Imports System.Text.RegularExpressions

Module Yukle
    Function Main(ByVal args() As String) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("Yukle <baglanti> <dosya.sql> [eski=yeni ...]")
            Return 2
        End If
        Dim metin = IO.File.ReadAllText(args(1))
        For Each d In args.Skip(2)
            Dim e = d.IndexOf("="c)
            metin = metin.Replace(d.Substring(0, e), d.Substring(e + 1))
        Next
        For Each parti In Regex.Split(metin, "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
            If parti.Trim() = "" Then Continue For
            Try
                SqlServer.Veritabani.Calistir(args(0), parti)
            Catch ex As Exception
                Console.Error.WriteLine(args(1) & ": " & ex.Message & vbLf & SqlServer.Veritabani.Cevir(parti))
                Return 1
            End Try
        Next
        Return 0
    End Function
End Module
