' Module-level helpers for one desktop program. One routine fills a DataGrid caption and colours
' with stock, depot and stock-type data taken from several SQL lookups. A character-substitution
' pair encodes and decodes strings, with the decoder reading a repeat count from the string's
' first character. Other routines build a version string, click a main-menu item found by its Tag,
' and write login and logout rows keyed by TPID. TPID is set on login and reused on logout, so the
' login call must come first. Two overloads compute a VAT rounding difference from invoice lines
' held in a DataTable or a DataGridView.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Media
Imports System.Reflection
Imports Microsoft.VisualBasic
Imports System.Data
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.dil
Imports eyaz.eyazdll4.pub
Imports eyaz.eyazdll4.DOSYALAR
Imports eyaz.eyazdll4.TTAR
Imports eyaz.eyazdll4.KUL
Imports GALBEREX.genel
Imports System.Net.Mail
Imports System.Net
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports eyaz.eyazdll4.bilgi
Imports eyaz.eyazdll4.msg
Partial Module genel
#Region "STOK MİKTARI İZLEME"
    ''' <summary>
    ''' Runs four queries in sequence. Each later query depends on values from the stock row that B
    ''' selects. The caption is built from stock group, code, name and points, then the depot name
    ''' and quantity for DEP, then the total quantity. The grid is coloured from the matching
    ''' stock-type row.
    ''' </summary>
    Public Sub BAS_BILGI(ByVal B As String, ByRef dg As DataGrid, ByVal DEP As Int64)
        Dim sql As String
        Dim MyTable As New System.Data.DataTable
        Dim SMyTable As New System.Data.DataTable
        Dim AMyTable As New System.Data.DataTable
        sql = ""
        '
        dg.CaptionText = ""
        '
        sql = ""
        sql = sql & " SELECT a_id, a_kod, a_adi, a_grup1, a_puan, a_kalan"
        sql = sql & " FROM " + KUL.tfrm + "stok "
        ' B is placed inside an N'' literal, so each single quote is doubled to keep the SQL
        ' string intact.
        sql = sql & " WHERE (a_kod = N'" & Replace(B, "'", "''") & "')"
        '
        MyTable = SQL_TABLO(sql)
        '
        dg.CaptionText = "Stok Grubu : " & NULA(MyTable, 0, "a_grup1") & _
          "  Stok : " & NULA(MyTable, 0, "a_kod") & _
          "  " & NULA(MyTable, 0, "a_adi") & _
          "  Puan:" & NULD(MyTable, 0, "a_puan") & "  "
        '
        sql = ""
        sql = "SELECT a_ambid, a_id, a_kalan"
        sql = sql & " FROM " + KUL.tfrm + "stokdeg"
        ' The stock id comes from row 0 of the first query, so the per-depot quantity is tied to
        ' the stock code in B.
        sql = sql & " WHERE (a_ambid = " & DEP & ") AND (a_id = " & NULN(MyTable, 0, "a_id") & ")"
        '
        SMyTable = SQL_TABLO(sql)
        '
        sql = ""
        sql = "SELECT a_id, a_kod, a_adi"
        sql = sql & " FROM " + KUL.tfrm + "ambar"
        ' Reads only the depot name, which is shown before the per-depot quantity in the caption.
        sql = sql & " WHERE(a_id = " & DEP & ")"
        '
        AMyTable = SQL_TABLO(sql)
        '
        dg.CaptionText += "       " & NULA(AMyTable, 0, "a_adi") & _
                          "  Deposundaki Miktar : " & NULA(SMyTable, 0, "a_kalan")
        ' The stock table's own a_kalan is shown as the inventory figure, next to the per-depot
        ' figure from stokdeg.
        dg.CaptionText += " Envanter Miktar : " & NULA(MyTable, 0, "a_kalan")
        '
        sql = ""
        sql = "SELECT a_id, a_kod, a_adi, a_uyar, a_renk"
        sql = sql & " FROM " + KUL.tfrm + "stoktur"
        ' Stock types are matched by name against the stock's a_grup1 value, not by id. AMyTable
        ' is reused here, after its depot data has already been written to the caption.
        sql = sql & " WHERE (a_adi = N'" & Replace(NULA(MyTable, 0, "a_grup1"), "'", "''") & "')"
        '
        AMyTable = SQL_TABLO(sql)
        ' When the stock type's a_uyar equals XL_Evet, the grid body is coloured. A stored colour
        ' of 0 falls back to DimGray.
        If NULA(AMyTable, 0, "a_uyar") = XL_Evet Then
            If NULN(AMyTable, 0, "a_renk") = 0 Then
                dg.BackColor = Color.DimGray
            Else
                ' a_renk is read as a packed ARGB integer, for example the value of
                ' Color.Red.ToArgb() gives red.
                dg.BackColor = Color.FromArgb(NULN(AMyTable, 0, "a_renk"))
            End If
        Else
            ' When no highlight is wanted, the body colour goes back to default and only the
            ' caption bar is set to DimGray.
            dg.ResetBackColor()
            dg.CaptionBackColor = Color.DimGray
        End If
        '
    End Sub
#End Region
#Region "GÖRSELLİK İŞLEMLERİ"
    ''' <summary>
    ''' Expects a string whose first character is a decimal digit giving how many times the rest is
    ''' passed through Karistir in "COZ" mode.
    ''' </summary>
    Public Function Sifre_Coz(ByVal G As String) As String
        Dim S As String = ""
        Dim i As Integer
        Dim C As Integer = 0
        S = G
        ' Example: for "3abc", C = 3 and S = "abc", which is then decoded three times. A non-digit
        ' first character gives Val = 0, so the remainder is returned unchanged. An empty G also
        ' returns an empty string.
        C = Val(Mid(S, 1, 1))
        S = Mid(S, 2, Len(S))
        For i = 1 To C
            S = Karistir(S, "COZ")
        Next
        Return S
    End Function

    ''' <summary>
    ''' Maps each character through a 256-row table. ISLEM "SIFRELE" encodes with column 2, and
    ''' "COZ" reverses it by searching column 2 for the code and emitting column 1. Any other ISLEM
    ''' value returns an empty string.
    ''' </summary>
    Public Function Karistir(ByVal G As String, ByVal ISLEM As String) As String
        Dim TABLO(255, 2) As Integer
        Dim T As String = ""
        Dim j As Integer
        Dim C, A As Integer
        C = 0
        ' Every row starts as identity in both columns, so codes outside the overridden range pass
        ' through unchanged in both directions.
        For C = 0 To 255
            TABLO(C, 1) = C
            TABLO(C, 2) = C
        Next C
        ' Only rows 32 to 126 get a different column-2 value. Column 1 stays equal to the row
        ' index throughout.
        TABLO(32, 1) = 32 : TABLO(32, 2) = 99
        TABLO(33, 1) = 33 : TABLO(33, 2) = 82
        TABLO(34, 1) = 34 : TABLO(34, 2) = 86
        TABLO(35, 1) = 35 : TABLO(35, 2) = 59
        TABLO(36, 1) = 36 : TABLO(36, 2) = 60
        TABLO(37, 1) = 37 : TABLO(37, 2) = 105
        TABLO(38, 1) = 38 : TABLO(38, 2) = 33
        TABLO(39, 1) = 39 : TABLO(39, 2) = 104
        TABLO(40, 1) = 40 : TABLO(40, 2) = 109
        TABLO(41, 1) = 41 : TABLO(41, 2) = 36
        TABLO(42, 1) = 42 : TABLO(42, 2) = 71
        TABLO(43, 1) = 43 : TABLO(43, 2) = 113
        TABLO(44, 1) = 44 : TABLO(44, 2) = 106
        TABLO(45, 1) = 45 : TABLO(45, 2) = 67
        TABLO(46, 1) = 46 : TABLO(46, 2) = 122
        TABLO(47, 1) = 47 : TABLO(47, 2) = 114
        TABLO(48, 1) = 48 : TABLO(48, 2) = 37
        TABLO(49, 1) = 49 : TABLO(49, 2) = 121
        TABLO(50, 1) = 50 : TABLO(50, 2) = 66
        TABLO(51, 1) = 51 : TABLO(51, 2) = 81
        TABLO(52, 1) = 52 : TABLO(52, 2) = 88
        TABLO(53, 1) = 53 : TABLO(53, 2) = 76
        TABLO(54, 1) = 54 : TABLO(54, 2) = 91
        TABLO(55, 1) = 55 : TABLO(55, 2) = 93
        TABLO(56, 1) = 56 : TABLO(56, 2) = 57
        TABLO(57, 1) = 57 : TABLO(57, 2) = 58
        TABLO(58, 1) = 58 : TABLO(58, 2) = 110
        TABLO(59, 1) = 59 : TABLO(59, 2) = 87
        TABLO(60, 1) = 60 : TABLO(60, 2) = 125
        TABLO(61, 1) = 61 : TABLO(61, 2) = 118
        TABLO(62, 1) = 62 : TABLO(62, 2) = 53
        TABLO(63, 1) = 63 : TABLO(63, 2) = 97
        TABLO(64, 1) = 64 : TABLO(64, 2) = 124
        TABLO(65, 1) = 65 : TABLO(65, 2) = 55
        TABLO(66, 1) = 66 : TABLO(66, 2) = 42
        TABLO(67, 1) = 67 : TABLO(67, 2) = 126
        TABLO(68, 1) = 68 : TABLO(68, 2) = 96
        TABLO(69, 1) = 69 : TABLO(69, 2) = 41
        TABLO(70, 1) = 70 : TABLO(70, 2) = 107
        TABLO(71, 1) = 71 : TABLO(71, 2) = 68
        TABLO(72, 1) = 72 : TABLO(72, 2) = 70
        TABLO(73, 1) = 73 : TABLO(73, 2) = 47
        TABLO(74, 1) = 74 : TABLO(74, 2) = 63
        TABLO(75, 1) = 75 : TABLO(75, 2) = 92
        TABLO(76, 1) = 76 : TABLO(76, 2) = 52
        TABLO(77, 1) = 77 : TABLO(77, 2) = 49
        TABLO(78, 1) = 78 : TABLO(78, 2) = 40
        TABLO(79, 1) = 79 : TABLO(79, 2) = 75
        TABLO(80, 1) = 80 : TABLO(80, 2) = 117
        TABLO(81, 1) = 81 : TABLO(81, 2) = 72
        TABLO(82, 1) = 82 : TABLO(82, 2) = 85
        TABLO(83, 1) = 83 : TABLO(83, 2) = 34
        TABLO(84, 1) = 84 : TABLO(84, 2) = 83
        TABLO(85, 1) = 85 : TABLO(85, 2) = 79
        TABLO(86, 1) = 86 : TABLO(86, 2) = 80
        TABLO(87, 1) = 87 : TABLO(87, 2) = 65
        TABLO(88, 1) = 88 : TABLO(88, 2) = 38
        TABLO(89, 1) = 89 : TABLO(89, 2) = 69
        TABLO(90, 1) = 90 : TABLO(90, 2) = 78
        TABLO(91, 1) = 91 : TABLO(91, 2) = 77
        TABLO(92, 1) = 92 : TABLO(92, 2) = 56
        TABLO(93, 1) = 93 : TABLO(93, 2) = 120
        TABLO(94, 1) = 94 : TABLO(94, 2) = 94
        TABLO(95, 1) = 95 : TABLO(95, 2) = 103
        TABLO(96, 1) = 96 : TABLO(96, 2) = 39
        TABLO(97, 1) = 97 : TABLO(97, 2) = 44
        TABLO(98, 1) = 98 : TABLO(98, 2) = 32
        TABLO(99, 1) = 99 : TABLO(99, 2) = 50
        TABLO(100, 1) = 100 : TABLO(100, 2) = 46
        TABLO(101, 1) = 101 : TABLO(101, 2) = 98
        TABLO(102, 1) = 102 : TABLO(102, 2) = 119
        TABLO(103, 1) = 103 : TABLO(103, 2) = 48
        TABLO(104, 1) = 104 : TABLO(104, 2) = 74
        TABLO(105, 1) = 105 : TABLO(105, 2) = 95
        TABLO(106, 1) = 106 : TABLO(106, 2) = 35
        TABLO(107, 1) = 107 : TABLO(107, 2) = 62
        TABLO(108, 1) = 108 : TABLO(108, 2) = 54
        TABLO(109, 1) = 109 : TABLO(109, 2) = 64
        TABLO(110, 1) = 110 : TABLO(110, 2) = 51
        TABLO(111, 1) = 111 : TABLO(111, 2) = 43
        TABLO(112, 1) = 112 : TABLO(112, 2) = 90
        TABLO(113, 1) = 113 : TABLO(113, 2) = 112
        TABLO(114, 1) = 114 : TABLO(114, 2) = 100
        TABLO(115, 1) = 115 : TABLO(115, 2) = 115
        TABLO(116, 1) = 116 : TABLO(116, 2) = 102
        TABLO(117, 1) = 117 : TABLO(117, 2) = 108
        TABLO(118, 1) = 118 : TABLO(118, 2) = 73
        TABLO(119, 1) = 119 : TABLO(119, 2) = 101
        TABLO(120, 1) = 120 : TABLO(120, 2) = 123
        TABLO(121, 1) = 121 : TABLO(121, 2) = 45
        TABLO(122, 1) = 122 : TABLO(122, 2) = 84
        TABLO(123, 1) = 123 : TABLO(123, 2) = 116
        TABLO(124, 1) = 124 : TABLO(124, 2) = 89
        TABLO(125, 1) = 125 : TABLO(125, 2) = 111
        TABLO(126, 1) = 126 : TABLO(126, 2) = 61
        If ISLEM = "SIFRELE" Then
            T = ""
            For C = 1 To Len(G)
                ' A is used directly as a row index, so each input character's Asc code has to lie
                ' within 0..255.
                A = Asc(Mid$(G, C, 1))
                T = T & Chr(TABLO(A, 2))
            Next C
        End If
        ' Decoding has no reverse table. It searches every row for column-2 values equal to the
        ' input code.
        If ISLEM = "COZ" Then
            T = ""
            For C = 1 To Len(G)
                A = Asc(Mid$(G, C, 1))
                j = 0
                ' The loop does not stop at the first match. One character is appended per
                ' matching row, so output length equals input length only while the column-2
                ' values are distinct.
                While j <= 255
                    If TABLO(j, 2) = A Then
                        T = T & Chr(TABLO(j, 1))
                    End If
                    j += 1
                End While
            Next C
        End If
        Return T
    End Function


#End Region

#Region "DİĞER"

    ''' <summary>
    ''' Reads the file version of the running assembly and returns "major.minor.build", for example
    ''' "4.2.17". The product version read into P is not part of the result.
    ''' </summary>
    Public Function PVersiyon() As String
        Dim a As Integer = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMajorPart
        Dim B As Integer = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMinorPart
        Dim C As Integer = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileBuildPart
        Dim P As String = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).ProductVersion
        Return CStr(a) & "." & CStr(B) & "." & CStr(C)
    End Function

    ''' <summary>
    ''' Walks F_ANA.Ana_Menu depth-first up to six levels and clicks the first ToolStripMenuItem
    ''' whose Tag equals Menu_Adi, then leaves. If nothing matches, nothing happens.
    ''' </summary>
    Public Sub Menuye_Tikla(ByVal Menu_Adi As String)
        For Each t As System.Windows.Forms.ToolStripMenuItem In F_ANA.Ana_Menu.Items
            If TypeOf t Is System.Windows.Forms.ToolStripMenuItem Then
                ' A parent whose Tag matches is clicked and its children are never searched. A
                ' child is searched only when its parent does not match.
                If t.Tag = Menu_Adi Then
                    t.PerformClick()
                    Exit Sub
                Else
                    For Each d As Object In t.DropDownItems
                        If TypeOf d Is System.Windows.Forms.ToolStripMenuItem Then
                            If d.Tag = Menu_Adi Then
                                d.performclick()
                                Exit Sub
                            Else
                                For Each dd As Object In d.DropDownItems
                                    If TypeOf dd Is System.Windows.Forms.ToolStripMenuItem Then
                                        If dd.Tag = Menu_Adi Then
                                            dd.performclick()
                                            Exit Sub
                                        Else
                                            For Each dx As Object In dd.DropDownItems
                                                If TypeOf dx Is System.Windows.Forms.ToolStripMenuItem Then
                                                    If dx.Tag = Menu_Adi Then
                                                        dx.performclick()
                                                        Exit Sub
                                                    Else
                                                        For Each dxx As Object In dx.DropDownItems
                                                            If TypeOf dxx Is System.Windows.Forms.ToolStripMenuItem Then
                                                                If dxx.Tag = Menu_Adi Then
                                                                    dxx.performclick()
                                                                    Exit Sub
                                                                Else
                                                                    For Each dxxx As Object In dxx.DropDownItems
                                                                        ' At the deepest level there is no type check, so
                                                                        ' Tag and performclick are resolved late-bound on
                                                                        ' whatever item is found.
                                                                        If dxxx.Tag = Menu_Adi Then
                                                                            dxxx.performclick()
                                                                            Exit Sub
                                                                        End If
                                                                    Next
                                                                End If
                                                            End If
                                                        Next
                                                    End If
                                                End If
                                            Next
                                        End If
                                    End If
                                Next
                            End If
                        End If
                    Next
                End If
            End If
        Next
    End Sub
#End Region

#Region "GİRİŞ ÇIKIŞ"
    ''' <summary>
    ''' Tur "G" inserts a session row and Tur "C" closes it. Any other value writes nothing. The row
    ''' stores the machine name and an IPv4 address, both resolved at call time.
    ''' </summary>
    Public Sub Giris_Cikis(ByVal Tur As String)
        Dim sql, ds, dm As String
        Dim ipb As IPAddress()

        sql = "" : ds = "" : dm = ""
        ' If the host-name or DNS lookup throws, both values are reset to empty strings and the
        ' database write still proceeds.
        Try
            ds = Dns.GetHostName().ToString()
            ipb = Dns.GetHostEntry(Dns.GetHostName().ToString()).AddressList
            ' Takes the first IPv4 address in the host's address list. Entries of other address
            ' families are skipped, so a host with none leaves dm empty.
            For Each ip As IPAddress In ipb
                If ip.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then
                    dm = ip.ToString()
                    Exit For
                End If
            Next
        Catch ex As Exception
            ds = ""
            dm = ""
        End Try

        If Tur = "G" Then
            ' A new 20-character TPID is generated on each login. It identifies the row that the
            ' matching "C" call later updates.
            TPID = sifre_uret(20)
            sql = "" : sql = "INSERT INTO tbl_kul_io"
            sql = sql & " (a_tur, a_gtarih, a_gsaat, a_pid, a_bilgisayar, a_ip, a_user, a_firma)"
            sql = sql & " VALUES ("
            sql = sql & " 'S', "
            sql = sql & " N'" & TR2UK(TARIH()) & "', "
            sql = sql & " N'" & Date.Now.ToShortTimeString & "', "
            sql = sql & " N'" & TPID & "', "
            sql = sql & " N'" & ds & "', "
            sql = sql & " N'" & dm & "', "
            ' User and firm ids go through Val, so non-numeric text is written as 0.
            sql = sql & " " & Val(KOD) & ", "
            sql = sql & " " & Val(KUL.FIRMA) & ""
            sql = sql & " )"
            SQL_KOS(sql, False)
        End If

        If Tur = "C" Then
            sql = "" : sql = "UPDATE tbl_kul_io"
            sql = sql & " SET "
            sql = sql & " a_ctarih = N'" & TR2UK(TARIH()) & "', "
            sql = sql & " a_csaat = N'" & Date.Now.ToShortTimeString & "'"
            ' Only the row with the current TPID gets the exit date and time. Calling "C" without
            ' a prior "G" uses whatever TPID currently holds.
            sql = sql & " WHERE (a_pid = N'" & TPID & "')"
            SQL_KOS(sql, False)
        End If
    End Sub
#End Region

#Region "E-FATURA YUVARLAMA FARKI"
    ''' <summary>
    ''' Groups lines by whole-number VAT rate skdvo, which indexes 0..100 arrays. For each rate,
    ''' (stutar - tut_isk) × rate/100 is summed and passed through kurus with 2. The sum of the
    ''' stored tut_kdv values is then subtracted, giving the rounding difference.
    ''' </summary>
    Public Function KDV_Yuvarlama_Farki(ByRef tablo As DataTable) As Double
        Dim i, j As Integer
        Dim Yuvarlama_Kdvli_Miktar(100) As Double
        Dim Yuvarlama_Kdvsiz_Miktar(100) As Double
        Dim Yuvarlama_Miktar(100) As Double
        Dim Yuvarlama_Oran As Double
        Dim Yuvarlanmis_Eski_Kdv As Double
        Dim Yuvarlanmis_Fark_Yeni_Kdv As Double
        Dim Yuvarlama_Fark_Kdv As Double
        '
        If IsNothing(tablo) Then
            ' With no table, the difference variable still holds its default of 0, so kurus of 0
            ' is returned.
            Return kurus(Yuvarlama_Fark_Kdv, 2)
        End If
        '
        For i = 0 To 100
            Yuvarlama_Kdvli_Miktar(i) = 0 : Yuvarlama_Kdvsiz_Miktar(i) = 0 : Yuvarlama_Miktar(i) = 0
        Next
        Yuvarlanmis_Eski_Kdv = 0
        '
        For i = 0 To tablo.Rows.Count - 1
            ' The skdvo value selects the bucket. Lines with the same rate accumulate together, so
            ' rounding is applied per total rather than per line.
            Yuvarlama_Kdvli_Miktar(NULN(tablo, i, "skdvo")) = Yuvarlama_Kdvli_Miktar(NULN(tablo, i, "skdvo")) + NULD(tablo, i, "tut_isk")
            Yuvarlama_Kdvsiz_Miktar(NULN(tablo, i, "skdvo")) = Yuvarlama_Kdvsiz_Miktar(NULN(tablo, i, "skdvo")) + NULD(tablo, i, "stutar")
            Yuvarlanmis_Eski_Kdv = Yuvarlanmis_Eski_Kdv + NULD(tablo, i, "tut_kdv")
        Next
        For i = 0 To 100
            Yuvarlama_Oran = i / 100
            ' Example: one line with skdvo 18, stutar 100, tut_isk 0 gives (100 - 0) × 0.18 = 18.
            Yuvarlama_Miktar(i) = (Yuvarlama_Kdvsiz_Miktar(i) - Yuvarlama_Kdvli_Miktar(i)) * Yuvarlama_Oran
        Next
        Yuvarlanmis_Fark_Yeni_Kdv = 0
        For i = 0 To 100
            Yuvarlanmis_Fark_Yeni_Kdv = Yuvarlanmis_Fark_Yeni_Kdv + Yuvarlama_Miktar(i)
        Next
        Yuvarlanmis_Fark_Yeni_Kdv = kurus(Yuvarlanmis_Fark_Yeni_Kdv, 2)
        ' Continuing the example, with stored tut_kdv 17.99 the result is 18 - 17.99 = 0.01. A
        ' positive result means the recomputed VAT exceeds the stored line total.
        Yuvarlama_Fark_Kdv = Yuvarlanmis_Fark_Yeni_Kdv - Yuvarlanmis_Eski_Kdv
        Return kurus(Yuvarlama_Fark_Kdv, 2)

    End Function
    ''' <summary>
    ''' Same calculation as the DataTable overload, but the columns are read from a DataGridView's
    ''' rows through the grid overloads of NULN and NULD.
    ''' </summary>
    Public Function KDV_Yuvarlama_Farki(ByRef tablo As DataGridView) As Double
        Dim i, j As Integer
        Dim Yuvarlama_Kdvli_Miktar(100) As Double
        Dim Yuvarlama_Kdvsiz_Miktar(100) As Double
        Dim Yuvarlama_Miktar(100) As Double
        Dim Yuvarlama_Oran As Double
        Dim Yuvarlanmis_Eski_Kdv As Double
        Dim Yuvarlanmis_Fark_Yeni_Kdv As Double
        Dim Yuvarlama_Fark_Kdv As Double
        '
        For i = 0 To 100
            Yuvarlama_Kdvli_Miktar(i) = 0 : Yuvarlama_Kdvsiz_Miktar(i) = 0 : Yuvarlama_Miktar(i) = 0
        Next
        Yuvarlanmis_Eski_Kdv = 0
        '
        For i = 0 To tablo.Rows.Count - 1
            Yuvarlama_Kdvli_Miktar(NULN(tablo, i, "skdvo")) = Yuvarlama_Kdvli_Miktar(NULN(tablo, i, "skdvo")) + NULD(tablo, i, "tut_isk")
            Yuvarlama_Kdvsiz_Miktar(NULN(tablo, i, "skdvo")) = Yuvarlama_Kdvsiz_Miktar(NULN(tablo, i, "skdvo")) + NULD(tablo, i, "stutar")
            Yuvarlanmis_Eski_Kdv = Yuvarlanmis_Eski_Kdv + NULD(tablo, i, "tut_kdv")
        Next
        For i = 0 To 100
            Yuvarlama_Oran = i / 100
            ' Rate 0 contributes nothing, because its factor is 0 / 100.
            Yuvarlama_Miktar(i) = (Yuvarlama_Kdvsiz_Miktar(i) - Yuvarlama_Kdvli_Miktar(i)) * Yuvarlama_Oran
        Next
        Yuvarlanmis_Fark_Yeni_Kdv = 0
        For i = 0 To 100
            Yuvarlanmis_Fark_Yeni_Kdv = Yuvarlanmis_Fark_Yeni_Kdv + Yuvarlama_Miktar(i)
        Next
        Yuvarlanmis_Fark_Yeni_Kdv = kurus(Yuvarlanmis_Fark_Yeni_Kdv, 2)
        ' The rounded recomputed VAT minus the summed stored line VAT. The DataTable overload
        ' follows the same formula.
        Yuvarlama_Fark_Kdv = Yuvarlanmis_Fark_Yeni_Kdv - Yuvarlanmis_Eski_Kdv
        Return kurus(Yuvarlama_Fark_Kdv, 2)
    End Function


#End Region

End Module
