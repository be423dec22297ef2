Imports eyaz
Imports eyaz.eyazdll4
Imports SqlServer
Imports System.Globalization

''' <summary>
''' The user-defined reports: TBL_FR_RAP holds each report (class a_sinif, name, .frx file, query) and
''' TBL_FR_RAPKR its criteria (edited in Fr_Kriter). A report's query may use @TUR, @ID and @CARI for the
''' document it is printed for; @tper@ and @tfrm@ stand for the firm's and period's table prefixes.
''' </summary>
Module FR_Islem

    ''' <summary>A report file's full path: genel.RAP_YOL and the file; a relative folder is under the program's folder.</summary>
    Public Function Rapor_Dosya_Yolu(ByVal DOSYA As String) As String
        Dim YOL As String = (genel.RAP_YOL & DOSYA).Replace("\"c, IO.Path.DirectorySeparatorChar)
        If Not IO.Path.IsPathRooted(YOL) Then YOL = IO.Path.Combine(Application.StartupPath, YOL)
        Return YOL
    End Function

    ''' <summary>Puts the session's table prefixes in place of @tper@ and @tfrm@.</summary>
    Public Function SQL_Donusum(ByVal SQL As String) As String
        Return SQL.Replace("@tper@", KUL.tper).Replace("@tfrm@", KUL.tfrm)
    End Function

    ''' <summary>
    ''' TUR 0: the report's query as stored. TUR 1: its criteria as a row filter on the report's data;
    ''' criteria whose column TABLO lacks are left out, and Pasif ones always.
    ''' </summary>
    Public Function Kosul_Uret(ByVal RAPOR_ID As Long, ByVal TUR As Integer, Optional ByVal TABLO As DataTable = Nothing) As String
        If TUR = 0 Then
            Return NULA(Veritabani.Tablo(B_SQL, "SELECT a_sql FROM TBL_FR_RAP WHERE a_id = @ID", "@ID", RAPOR_ID), 0, "a_sql")
        End If

        Dim DT As DataTable = Veritabani.Tablo(B_SQL, "SELECT a_tur, a_sanal, a_adi, a_kos, a_deg1, a_deg2, a_bag FROM TBL_FR_RAPKR WHERE a_id = @ID ORDER BY a_sira", "@ID", RAPOR_ID)
        Dim SONUC As String = ""
        For I As Integer = 0 To DT.Rows.Count - 1
            Dim KOLON As String = NULA(DT, I, "a_sanal")
            If KOLON = "" Then KOLON = NULA(DT, I, "a_adi").Substring(NULA(DT, I, "a_adi").LastIndexOf(".") + 1)
            If TABLO IsNot Nothing AndAlso Not TABLO.Columns.Contains(KOLON) Then Continue For
            Dim KOS As String = NULA(DT, I, "a_kos")
            Dim TIP As String = NULA(DT, I, "a_tur")
            Dim K As String = "[" & KOLON.Replace("]", "\]") & "]"
            Dim D1 As String = Kosul_Deger(TIP, NULA(DT, I, "a_deg1"))
            Dim D2 As String = Kosul_Deger(TIP, NULA(DT, I, "a_deg2"))
            Dim PARCA As String = ""
            Dim BOS As String = "(" & K & " IS NULL OR Convert(" & K & ", 'System.String') = '')"

            If KOS = Sozlukde_Bul("Benzer", L_LISAN) Then
                PARCA = "Convert(" & K & ", 'System.String') LIKE '*" & Benzer_Metin(NULA(DT, I, "a_deg1")) & "*'"
            ElseIf KOS = Sozlukde_Bul("Eşit", L_LISAN) Then
                PARCA = K & " = " & D1
            ElseIf KOS = "Aralık" Then
                PARCA = K & " >= " & D1 & " AND " & K & " <= " & D2
            ElseIf KOS = Sozlukde_Bul("Eşit Değil", L_LISAN) Then
                PARCA = K & " <> " & D1
            ElseIf KOS = Sozlukde_Bul("Büyük", L_LISAN) Then
                PARCA = K & " > " & D1
            ElseIf KOS = "Büyük Eşit" Then
                PARCA = K & " >= " & D1
            ElseIf KOS = Sozlukde_Bul("Küçük", L_LISAN) Then
                PARCA = K & " < " & D1
            ElseIf KOS = "Küçük Eşit" Then
                PARCA = K & " <= " & D1
            ElseIf KOS = "Boş" Then
                PARCA = BOS
            ElseIf KOS = "Boş Değil" Then
                PARCA = "NOT " & BOS
            End If
            If PARCA = "" Then Continue For

            If SONUC <> "" Then
                If NULA(DT, I, "a_bag") = "Veya" Then SONUC &= " OR " Else SONUC &= " AND "
            End If
            SONUC &= "(" & PARCA & ")"
        Next
        Return SONUC
    End Function

    ''' <summary>A criterion's value as a row filter literal of its type (dates are typed dd.MM.yyyy).</summary>
    Private Function Kosul_Deger(ByVal TIP As String, ByVal DEGER As String) As String
        Select Case TIP
            Case "System.Int32", "System.Int64", "System.Double", "System.Decimal"
                Return Val(DEGER.Replace(",", ".")).ToString(CultureInfo.InvariantCulture)
            Case "System.DateTime"
                Dim TAR As DateTime
                If Not DateTime.TryParseExact(DEGER, {"dd.MM.yyyy", "d.M.yyyy"}, CultureInfo.InvariantCulture, DateTimeStyles.None, TAR) Then TAR = CDate(DEGER)
                Return "#" & TAR.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#"
            Case Else
                Return "'" & DEGER.Replace("'", "''") & "'"
        End Select
    End Function

    Private Function Benzer_Metin(ByVal DEGER As String) As String
        Dim SONUC As String = ""
        For Each C As Char In DEGER
            Select Case C
                Case "*"c, "%"c, "["c, "]"c : SONUC &= "[" & C & "]"
                Case "'"c : SONUC &= "''"
                Case Else : SONUC &= C
            End Select
        Next
        Return SONUC
    End Function

    ''' <summary>
    ''' Runs a user-defined report for one document (X_Tur, X_Id, CariId; zeros when it is for none),
    ''' applies its criteria and opens it in FR_Goster.
    ''' </summary>
    Public Sub Rapor_Calistir(ByVal RAPOR_ID As Long, ByVal X_Tur As Long, ByVal X_Id As Long, ByVal CariId As Long)
        Dim DT As DataTable
        Dim VERI As DataTable
        Try
            DT = Veritabani.Tablo(B_SQL, "SELECT a_dosya, a_sql FROM TBL_FR_RAP WHERE a_id = @ID", "@ID", RAPOR_ID)
            If DT.Rows.Count = 0 Then Exit Sub
            VERI = Veritabani.Tablo(B_SQL, SQL_Donusum(NULA(DT, 0, "a_sql")), "@TUR", X_Tur, "@ID", X_Id, "@CARI", CariId)
            VERI.TableName = "VERI"
            Dim KOSUL As String = Kosul_Uret(RAPOR_ID, 1, VERI)
            If KOSUL <> "" Then VERI = New DataView(VERI, KOSUL, "", DataViewRowState.CurrentRows).ToTable("VERI")
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try

        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        FR.R_DOSYA = NULA(DT, 0, "a_dosya")
        FR.R_VERI = VERI
        FR.R_CariID = CariId
        FR.R_SQL = ""
        FR.MdiParent = genel.F_ANA
        FR.Show()
    End Sub

End Module
