' Stands in for SQL Server's network side: a small TDS front for System.Data.SqlClient. It listens on 127.0.0.1 at the
' port that B_SQL names (PostgreSQL listens behind it, see Veritabani.Ac), takes the client's PRELOGIN (encryption: not
' supported), LOGIN7, SQL batches and RPC calls, runs their T-SQL through SqlServer.Veritabani (Tablo, Calistir) and
' answers with result sets, row counts, output parameters and errors. baslat.sh builds and starts it:
'   mono Cephe.exe <port>
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading

''' <summary>
''' Main accepts loopback connections without end and gives each one an Oturum run on its own
''' background thread. Oturum reads a whole message with PaketOku and picks a handler by packet
''' type. The handler writes its reply tokens into a memory stream, and Gonder then cuts that stream
''' into packets, so each request gets one reply. Alan carries a column or parameter between the
''' readers and the writers. Baglanti is set by a successful LOGIN7 and is used by every later batch
''' and RPC call.
''' </summary>
Module Cephe
    Function Main(ByVal args() As String) As Integer
        If args.Length < 1 Then
            Console.Error.WriteLine("Cephe <port>")
            Return 2
        End If
        Dim port = CInt(args(0))
        Dim dinleyici As New TcpListener(IPAddress.Loopback, port)
        dinleyici.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        dinleyici.Start()
        Console.WriteLine("Cephe 127.0.0.1:" & port)
        Do
            Dim o As New Oturum(dinleyici.AcceptTcpClient(), port)
            Dim t As New Thread(AddressOf o.Calis) With {.IsBackground = True}
            t.Start()
        Loop
    End Function
End Module

' a column of a result set, or a parameter of an RPC call: its name and TDS type (TYPE_INFO)
Class Alan
    Public Ad As String, Tip As Byte, Uzunluk, Olcek As Integer, Cikti As Boolean, Deger As Object
End Class

' one client connection
Class Oturum
    Private Const PAKET = 4096
    ' Latin1_General_CI_AS: the collation of nvarchar types; the client needs one before it sends text parameters
    Private Shared ReadOnly Harmanlama As Byte() = {&H9, &H4, &HD0, &H0, &H0}
    Private ReadOnly Istemci As TcpClient, Akis As NetworkStream, Port As Integer
    ' the SQL Server connection string of this login, for Veritabani
    Private Baglanti As String
    Private PaketNo As Byte

    Public Sub New(ByVal istemci As TcpClient, ByVal port As Integer)
        Me.Istemci = istemci : Akis = istemci.GetStream() : Me.Port = port
    End Sub

    Public Sub Calis()
        Try
            Do
                Dim tur As Byte, veri = PaketOku(tur)
                If veri Is Nothing Then Exit Do
                Dim ms As New MemoryStream, w As New BinaryWriter(ms, Encoding.Unicode)
                Select Case tur
                    Case &H12 : OnGiris(w)
                    Case &H10 : Giris(w, veri)
                    Case &H1 : Toplu(w, veri)
                    Case &H3 : Rpc(w, veri)
                    Case &H6 : Bitti(w, &HFD, &H20, 0)
                    Case Else : Exit Do
                End Select
                w.Flush()
                Gonder(ms.ToArray())
            Loop
        Catch ex As Exception
            If Not TypeOf ex Is IOException Then Console.Error.WriteLine(ex.ToString())
        Finally
            Istemci.Close()
        End Try
    End Sub

    ' one message, which may span several packets; Nothing when the client has gone
    Private Function PaketOku(ByRef tur As Byte) As Byte()
        Dim ms As New MemoryStream, bas(7) As Byte
        Do
            If Not Oku(bas, 8) Then Return Nothing
            tur = bas(0)
            Dim uzunluk = (CInt(bas(2)) << 8 Or bas(3)) - 8
            Dim govde(uzunluk - 1) As Byte
            If Not Oku(govde, uzunluk) Then Return Nothing
            ms.Write(govde, 0, uzunluk)
            If (bas(1) And 1) <> 0 Then Return ms.ToArray()
        Loop
    End Function
    Private Function Oku(ByVal b() As Byte, ByVal n As Integer) As Boolean
        Dim i = 0
        While i < n
            Dim k = Akis.Read(b, i, n - i)
            If k <= 0 Then Return False
            i += k
        End While
        Return True
    End Function
    ' the answer as tabular-result packets
    Private Sub Gonder(ByVal veri() As Byte)
        Dim i = 0
        Do
            Dim n = Math.Min(PAKET - 8, veri.Length - i), son = i + n >= veri.Length
            Dim p(n + 7) As Byte
            p(0) = &H4 : p(1) = CByte(If(son, 1, 0)) : p(2) = CByte((n + 8) >> 8) : p(3) = CByte((n + 8) And &HFF)
            PaketNo = CByte((PaketNo + 1) And &HFF) : p(6) = PaketNo
            Array.Copy(veri, i, p, 8, n)
            Akis.Write(p, 0, p.Length)
            i += n
            If son Then Exit Do
        Loop
    End Sub

    ' PRELOGIN: version 12.0, encryption not supported, no instance, no MARS
    Private Sub OnGiris(ByVal w As BinaryWriter)
        Dim secenekler = {New Byte() {0, 0, 0, 0, 6}, New Byte() {1, 0, 0, 0, 1}, New Byte() {2, 0, 0, 0, 1}, New Byte() {4, 0, 0, 0, 1}}
        Dim veri = {New Byte() {12, 0, 0, 0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0}}
        Dim ofset = secenekler.Length * 5 + 1
        For k = 0 To secenekler.Length - 1
            secenekler(k)(2) = CByte(ofset)
            w.Write(secenekler(k))
            ofset += veri(k).Length
        Next
        w.Write(CByte(&HFF))
        For Each v In veri
            w.Write(v)
        Next
    End Sub

    ' LOGIN7: the user, password and database become the connection string that Veritabani opens
    Private Sub Giris(ByVal w As BinaryWriter, ByVal v() As Byte)
        Dim Metin = Function(o As Integer) Encoding.Unicode.GetString(v, BitConverter.ToUInt16(v, o), BitConverter.ToUInt16(v, o + 2) * 2)
        Dim kullanici = Metin(40), veritabani = Metin(68)
        ' the password is sent with each byte's halves swapped and XOR A5
        Dim ib = BitConverter.ToUInt16(v, 44), sifre(BitConverter.ToUInt16(v, 46) * 2 - 1) As Byte
        For k = 0 To sifre.Length - 1
            Dim b As Integer = v(ib + k) Xor &HA5
            sifre(k) = CByte(((b << 4) And &HF0) Or (b >> 4))
        Next
        Baglanti = "Data Source=127.0.0.1," & Port & ";User ID=" & kullanici & ";Password=" & Encoding.Unicode.GetString(sifre) &
                   If(veritabani = "", "", ";Initial Catalog=" & veritabani)
        Try
            SqlServer.Veritabani.Ac(Baglanti).Dispose()
        Catch ex As Exception
            Hata(w, "Login failed for user '" & kullanici & "'. " & ex.Message, 18456, 14)
            Bitti(w, &HFD, &H2, 0)
            Return
        End Try
        Uzunluklu(w, &HAD, Sub(g)
                                g.Write(CByte(1)) : g.Write(New Byte() {&H74, 0, 0, &H4})
                                BMetin(g, "GALBEREX SQL") : g.Write(New Byte() {12, 0, 0, 0})
                            End Sub)
        Uzunluklu(w, &HE3, Sub(g)
                                g.Write(CByte(1)) : BMetin(g, If(veritabani = "", "GALBEREX", veritabani)) : BMetin(g, "")
                            End Sub)
        Uzunluklu(w, &HE3, Sub(g)
                                g.Write(CByte(7)) : g.Write(CByte(5)) : g.Write(Harmanlama) : g.Write(CByte(0))
                            End Sub)
        Uzunluklu(w, &HE3, Sub(g)
                                ' The packet size granted is always 4096, whatever LOGIN7 asked
                                ' for, whereas SQL Server grants the size the client requests.
                                g.Write(CByte(4)) : BMetin(g, CStr(PAKET)) : BMetin(g, CStr(PAKET))
                            End Sub)
        Bitti(w, &HFD, 0, 0)
    End Sub

    ' SQL batch: ALL_HEADERS, then the text
    Private Sub Toplu(ByVal w As BinaryWriter, ByVal v() As Byte)
        Dim bas = BitConverter.ToInt32(v, 0)
        Dim sql = Encoding.Unicode.GetString(v, bas, v.Length - bas)
        Try
            ' A batch gets one result set or one row count, and one DONE, chosen by its first
            ' word, whereas SQL Server sends tokens for each statement. So "UPDATE ..; SELECT .."
            ' yields only a row count here.
            If Regex.IsMatch(sql, "^\s*(\(|select\b|with\b|declare\b|exec)", RegexOptions.IgnoreCase) Then
                Dim t = SqlServer.Veritabani.Tablo(Baglanti, sql)
                If t.Columns.Count > 0 Then Sonuc(w, t)
                Bitti(w, &HFD, &H10, t.Rows.Count)
            Else
                Bitti(w, &HFD, &H10, SqlServer.Veritabani.Calistir(Baglanti, sql))
            End If
        Catch ex As Exception
            Hata(w, ex.Message)
            Bitti(w, &HFD, &H2, 0)
        End Try
    End Sub

    ' RPC: a stored procedure with its parameters becomes the batch
    '   DECLARE @out type; EXEC name @a = @tds_p0, ..., @out = @out OUTPUT; SELECT @out AS out
    ' run through Veritabani.Tablo with the values as its parameters (@tds_p0, ...); the output values go back as RETURNVALUE
    Private Sub Rpc(ByVal w As BinaryWriter, ByVal v() As Byte)
        Dim i = BitConverter.ToInt32(v, 0)
        Dim n As Integer = BitConverter.ToUInt16(v, i), ad As String
        If n = &HFFFF Then
            ' A procedure given by number is named sp_ followed by that number, so id 10 gives
            ' sp_10. SQL Server maps these numbers to its special procedures, with 10 being
            ' sp_executesql.
            ad = "sp_" & BitConverter.ToUInt16(v, i + 2) : i += 4
        Else
            ad = Encoding.Unicode.GetString(v, i + 2, n * 2) : i += 2 + n * 2
        End If
        i += 2
        Dim prm As New List(Of Alan)
        While i < v.Length AndAlso v(i) < &H80
            Dim p As New Alan With {.Ad = Encoding.Unicode.GetString(v, i + 1, v(i) * 2)}
            i += 1 + v(i) * 2
            p.Cikti = (v(i) And 1) <> 0
            p.Tip = v(i + 1) : i += 2
            Select Case p.Tip
                Case &H26, &H68, &H6D, &H6F : p.Uzunluk = v(i) : i += 1
                Case &HE7, &HA7 : p.Uzunluk = BitConverter.ToUInt16(v, i) : i += 7
                ' This exception is thrown outside any Try in Rpc, so Calis catches it and closes
                ' the connection instead of sending an ERROR token. SQL Server accepts many more
                ' parameter types.
                Case Else : Throw New NotSupportedException("TDS type 0x" & Hex(p.Tip))
            End Select
            p.Deger = DegerOku(v, i, p)
            prm.Add(p)
        End While
        Dim sb As New StringBuilder, cikan = prm.Where(Function(p) p.Cikti).ToList(), degerler As New List(Of Object)
        ' a value's parameter name, or NULL
        Dim Deger = Function(p As Alan) As String
                        If IsDBNull(p.Deger) Then Return "NULL"
                        degerler.AddRange({"@tds_p" & prm.IndexOf(p), p.Deger})
                        Return "@tds_p" & prm.IndexOf(p)
                    End Function
        For Each p In cikan
            sb.Append("DECLARE " & p.Ad & " " & TsqlTur(p) & If(IsDBNull(p.Deger), "", " = " & Deger(p)) & "; ")
        Next
        sb.Append("EXEC " & ad & " " & String.Join(", ", prm.Select(Function(p) p.Ad & " = " & If(p.Cikti, p.Ad & " OUTPUT", Deger(p)))))
        If cikan.Count > 0 Then sb.Append("; SELECT " & String.Join(", ", cikan.Select(Function(p) p.Ad & " AS " & p.Ad.TrimStart("@"c))))
        Dim t As DataTable
        Try
            t = SqlServer.Veritabani.Tablo(Baglanti, sb.ToString(), degerler.ToArray())
        Catch ex As Exception
            Hata(w, ex.Message)
            Bitti(w, &HFE, &H2, 0)
            Return
        End Try
        ' The RETURNSTATUS is always 0 here, whereas SQL Server sends the value the procedure
        ' returned.
        w.Write(CByte(&H79)) : w.Write(0)
        For Each p In cikan
            w.Write(CByte(&HAC)) : w.Write(CUShort(prm.IndexOf(p))) : BMetin(w, p.Ad) : w.Write(CByte(1)) : w.Write(0) : w.Write(CUShort(0))
            TurYaz(w, p)
            Dim ac = p.Ad.TrimStart("@"c)
            DegerYaz(w, p, If(t.Rows.Count > 0 AndAlso t.Columns.Contains(ac), t.Rows(0)(ac), DBNull.Value))
        Next
        Bitti(w, &HFE, 0, 0)
    End Sub

    ' a parameter's value (the types SqlClient sends for Integer, Long, Double, Boolean, Date and String)
    Private Shared Function DegerOku(ByVal v() As Byte, ByRef i As Integer, ByVal p As Alan) As Object
        If p.Tip = &HE7 OrElse p.Tip = &HA7 Then
            Dim b() As Byte
            If p.Uzunluk = &HFFFF Then
                ' PLP: total length, then chunks up to a zero length
                Dim toplam = BitConverter.ToUInt64(v, i) : i += 8
                If toplam = UInt64.MaxValue Then Return DBNull.Value
                Dim ms As New MemoryStream
                Do
                    Dim k = BitConverter.ToInt32(v, i) : i += 4
                    If k = 0 Then Exit Do
                    ms.Write(v, i, k) : i += k
                Loop
                b = ms.ToArray()
            Else
                Dim k As Integer = BitConverter.ToUInt16(v, i) : i += 2
                If k = &HFFFF Then Return DBNull.Value
                b = New Byte(k - 1) {} : Array.Copy(v, i, b, 0, k) : i += k
            End If
            Return If(p.Tip = &HE7, Encoding.Unicode, Encoding.GetEncoding(1252)).GetString(b)
        End If
        Dim n As Integer = v(i), d = i + 1
        i += 1 + n
        If n = 0 Then Return DBNull.Value
        Select Case p.Tip
            Case &H26
                Select Case n
                    Case 1 : Return v(d)
                    Case 2 : Return BitConverter.ToInt16(v, d)
                    Case 4 : Return BitConverter.ToInt32(v, d)
                    Case Else : Return BitConverter.ToInt64(v, d)
                End Select
            Case &H68 : Return v(d) <> 0
            Case &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(v, d)), BitConverter.ToDouble(v, d))
            Case Else
                If n = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(v, d)).AddMinutes(BitConverter.ToUInt16(v, d + 2))
                Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(v, d)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(v, d + 4) / 0.3))
        End Select
    End Function
    Private Shared Function TsqlTur(ByVal p As Alan) As String
        Select Case p.Tip
            Case &H26 : Return If(p.Uzunluk = 8, "bigint", If(p.Uzunluk = 2, "smallint", If(p.Uzunluk = 1, "tinyint", "int")))
            Case &H68 : Return "bit"
            Case &H6D : Return If(p.Uzunluk = 4, "real", "float")
            Case &H6F : Return "datetime"
            Case Else : Return If(p.Tip = &HE7, "nvarchar", "varchar") & If(p.Uzunluk = &HFFFF, "(max)", "(" & If(p.Tip = &HE7, p.Uzunluk \ 2, p.Uzunluk) & ")")
        End Select
    End Function

    ' COLMETADATA and a ROW for each row; the column types follow the .NET types that Veritabani filled
    Private Shared Sub Sonuc(ByVal w As BinaryWriter, ByVal t As DataTable)
        Dim alanlar As New List(Of Alan)
        For Each c As DataColumn In t.Columns
            Dim a As New Alan With {.Ad = c.ColumnName, .Tip = &H26, .Uzunluk = 8}
            Select Case Type.GetTypeCode(c.DataType)
                Case TypeCode.Int32 : a.Uzunluk = 4
                Case TypeCode.Int16 : a.Uzunluk = 2
                Case TypeCode.Byte : a.Uzunluk = 1
                Case TypeCode.Int64
                Case TypeCode.Double, TypeCode.Single : a.Tip = &H6D
                Case TypeCode.DateTime : a.Tip = &H6F
                Case TypeCode.Boolean : a.Tip = &H68 : a.Uzunluk = 1
                Case TypeCode.Decimal
                    a.Tip = &H6A
                    For Each r As DataRow In t.Rows
                        If Not IsDBNull(r(c)) Then a.Olcek = Math.Min(18, Math.Max(a.Olcek, (Decimal.GetBits(CDec(r(c)))(3) >> 16) And &HFF))
                    Next
                Case Else : a.Tip = &HE7 : a.Uzunluk = &HFFFF
            End Select
            alanlar.Add(a)
        Next
        w.Write(CByte(&H81)) : w.Write(CUShort(alanlar.Count))
        For Each a In alanlar
            w.Write(0) : w.Write(CUShort(1))
            TurYaz(w, a)
            BMetin(w, a.Ad)
        Next
        For Each r As DataRow In t.Rows
            w.Write(CByte(&HD1))
            For k = 0 To alanlar.Count - 1
                DegerYaz(w, alanlar(k), r(k))
            Next
        Next
    End Sub
    Private Shared Sub TurYaz(ByVal w As BinaryWriter, ByVal a As Alan)
        w.Write(a.Tip)
        Select Case a.Tip
            ' Decimal precision is always 38, and the scale is the largest one seen in the
            ' column's data, capped at 18. SQL Server reports the column's declared precision and
            ' scale.
            Case &H6A : w.Write(New Byte() {17, 38, CByte(a.Olcek)})
            Case &HE7, &HA7 : w.Write(CUShort(a.Uzunluk)) : w.Write(Harmanlama)
            Case Else : w.Write(CByte(a.Uzunluk))
        End Select
    End Sub
    Private Shared Sub DegerYaz(ByVal w As BinaryWriter, ByVal a As Alan, ByVal d As Object)
        Dim bos = d Is Nothing OrElse IsDBNull(d)
        If a.Tip = &HE7 OrElse a.Tip = &HA7 Then
            Dim b = If(bos, Nothing, If(a.Tip = &HE7, Encoding.Unicode, Encoding.GetEncoding(1252)).GetBytes(Convert.ToString(d, CultureInfo.InvariantCulture)))
            If a.Uzunluk <> &HFFFF Then
                w.Write(CUShort(If(bos, &HFFFF, b.Length)))
                If Not bos Then w.Write(b)
            ElseIf bos Then
                w.Write(UInt64.MaxValue)
            Else
                w.Write(CULng(b.Length))
                If b.Length > 0 Then w.Write(b.Length) : w.Write(b)
                w.Write(0)
            End If
            Return
        End If
        If bos Then w.Write(CByte(0)) : Return
        Select Case a.Tip
            Case &H26
                w.Write(CByte(a.Uzunluk))
                Select Case a.Uzunluk
                    Case 1 : w.Write(CByte(d))
                    Case 2 : w.Write(CShort(d))
                    Case 4 : w.Write(CInt(d))
                    Case Else : w.Write(CLng(d))
                End Select
            Case &H68 : w.Write(CByte(1)) : w.Write(CByte(If(CBool(d), 1, 0)))
            Case &H6D
                w.Write(CByte(a.Uzunluk))
                If a.Uzunluk = 4 Then w.Write(CSng(d)) Else w.Write(CDbl(d))
            Case &H6F
                ' days since 1900-01-01 and the time in 1/300 seconds
                Dim t = CDate(d)
                w.Write(CByte(8)) : w.Write((t.Date - New DateTime(1900, 1, 1)).Days)
                w.Write(CUInt(Math.Min(25919999, Math.Round(t.TimeOfDay.TotalMilliseconds * 0.3))))
            Case &H6A
                ' sign, then the value times 10^scale as a 16-byte integer
                Dim m = Decimal.Round(CDec(d), a.Olcek), bit = Decimal.GetBits(m)
                Dim deger = (New BigInteger(CLng(bit(2)) And &HFFFFFFFFL) << 64) Or (New BigInteger(CLng(bit(1)) And &HFFFFFFFFL) << 32) Or New BigInteger(CLng(bit(0)) And &HFFFFFFFFL)
                deger *= BigInteger.Pow(10, a.Olcek - ((bit(3) >> 16) And &HFF))
                Dim b(15) As Byte, s = deger.ToByteArray()
                Array.Copy(s, b, Math.Min(16, s.Length))
                w.Write(CByte(17)) : w.Write(CByte(If(m < 0, 0, 1))) : w.Write(b)
        End Select
    End Sub

    ' ERROR: number, state, class (16 and up: SqlClient throws SqlException), message, server, procedure, line
    Private Shared Sub Hata(ByVal w As BinaryWriter, ByVal mesaj As String, Optional ByVal numara As Integer = 50000, Optional ByVal sinif As Byte = 16)
        If mesaj.Length > 4000 Then mesaj = mesaj.Substring(0, 4000)
        Uzunluklu(w, &HAA, Sub(g)
                                g.Write(numara) : g.Write(CByte(1)) : g.Write(sinif)
                                g.Write(CUShort(mesaj.Length)) : g.Write(Encoding.Unicode.GetBytes(mesaj))
                                BMetin(g, "GALBEREX") : BMetin(g, "") : g.Write(1)
                            End Sub)
    End Sub
    ' DONE (FD) or DONEPROC (FE): status (10 count, 02 error, 20 attention), current command, row count
    Private Shared Sub Bitti(ByVal w As BinaryWriter, ByVal jeton As Byte, ByVal durum As Integer, ByVal sayi As Long)
        w.Write(jeton) : w.Write(CUShort(durum)) : w.Write(CUShort(0)) : w.Write(sayi)
    End Sub
    Private Shared Sub Uzunluklu(ByVal w As BinaryWriter, ByVal jeton As Byte, ByVal yaz As Action(Of BinaryWriter))
        Dim ms As New MemoryStream, g As New BinaryWriter(ms, Encoding.Unicode)
        yaz(g) : g.Flush()
        w.Write(jeton) : w.Write(CUShort(ms.Length)) : w.Write(ms.ToArray())
    End Sub
    ' B_VARCHAR: length in characters (one byte), then UTF-16
    Private Shared Sub BMetin(ByVal w As BinaryWriter, ByVal s As String)
        w.Write(CByte(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
    End Sub
End Class
