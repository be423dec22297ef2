' Fills a line-based text form from a stored layout and hands the resulting file to an external
' program. YAZDIR (or YAZDIRCEKSEN for type 76) picks a layout from fisdizmas, runs its stored
' query into DT, and reads field positions from fisdizdet. It then opens file number 1 and prints
' section A from the first data row, section B once per data row, then section C, padding to the
' form length. Every section printer turns layout rows into column-placed text and writes it
' through SATIR_YAZ, which advances the shared line counter CL. Body values whose names are
' registered in A_TOP are summed, and sections D and E print those sums at page breaks.
Imports System.Math
Imports eyaz.eyazdll4
''' <summary>
''' One instance carries the state of a print run. DT, AX, A_TOP, CL, ilk_c and the page number are
''' set by YAZDIR and read or advanced by every section printer, so the public section methods
''' depend on YAZDIR having filled them and opened file number 1.
''' </summary>
Public Class sinifmatbu
    ''' <summary>
    ''' Both currency texts are passed to SOKU and Eng_SOKU whenever a field of type Yazıyla or
    ''' YazıylaEN is rendered, in every section.
    ''' </summary>
    Public Dov_Adi As String = "TL" 'yazıyla dövizi adı
    Public Dov_Krs As String = "Kr" 'yazıyla kuruşu
    ''' <summary>
    ''' Raised only at page breaks in YAZDIR_b and never reset by YAZDIR, so a second print on the
    ''' same instance continues from the last page number. SayfaNo fields print it through Str,
    ''' which puts a leading space before positive numbers, e.g. " 2".
    ''' </summary>
    Public Basilan_Sayfa_Nosu As Long = 1 'yazdırılan sayfa nosu
    ''' <summary>
    ''' Running totals keyed by layout field name. YAZDIR registers the names, YAZDIR_b adds each
    ''' printed body value, and YAZDIR_d and YAZDIR_e print the sums. Nothing clears them between
    ''' pages, so each total covers every record printed so far.
    ''' </summary>
    Public A_TOP As New Genel_Toplam
    ''' <summary>
    ''' Number of the last line written on the current page. Each layout or blank line is preceded
    ''' by CL = CL + 1, and the section printers compare CL with layout line numbers to decide how
    ''' many blank lines to insert. YAZDIR and each page break reset it to 0.
    ''' </summary>
    Public CL As Long
    Public S As New DataTable
    ''' <summary>
    ''' Row 0 feeds sections A and C. Section B is repeated once for each row, and the row index is
    ''' passed to Cok_Satirli_Alan.
    ''' </summary>
    Public DT As New DataTable 'evrak verisi
    Public MAXL_A As Long
    Public MAXL_B As Long
    Public MAXL_C As Long
    ''' <summary>
    ''' When True, SATIR_YAZ puts the current CL in front of each layout and blank line.
    ''' Control-code lines are always written without it.
    ''' </summary>
    Public bilgi As Boolean = False
    Public satir_birlestir As Boolean = False
    ''' <summary>
    ''' Document-wide settings taken in YAZDIR from the first layout row: the line width used for
    ''' truncation, the page length used for padding, the font code, the number format for Para
    ''' fields and the page-break flag.
    ''' </summary>
    Public AX As New alan
    ''' <summary>
    ''' Line number of the first section C layout row. YAZDIR_b breaks the page once a body record
    ''' ends on or after this line.
    ''' </summary>
    Public ilk_c As Integer
    '-------------------------------------------------------------
    Sub SATIR_YAZ(ByVal FH As Integer, ByVal DATA As String, ByVal INFO As Boolean)
        ' Lines are cut to the form width AX.Evrak_En before writing, e.g. a width of 80 keeps the
        ' first 80 characters. With a width of 0, every non-empty line is written empty. The cut
        ' happens before TURK and before the optional line-number prefix, so the prefix is not
        ' counted in the width.
        If DATA.Length > AX.Evrak_En Then DATA = Mid(DATA, 1, AX.Evrak_En)
        If INFO = True Then
            ' The prefix is CL as the caller left it, with no separator. Callers therefore
            ' increment CL before the call, so the number matches the line being written.
            PrintLine(FH, CStr(CL) & TURK(DATA, 1))
        Else
            PrintLine(FH, TURK(DATA, 1))
        End If
    End Sub
    '-------------------------------------------------------------
    Private Function SQL_DATA(ByVal SQL As String, ByVal tur As Long, ByVal id As Long) As String
        Dim S As String = ""
        Dim B As String = ""

        S = "" : B = ""
        ' An empty query returns an empty string, which YAZDIR reports as an empty SQL source.
        If SQL = "" Then Return ""

        S = SQL
        ' The longer prefix tbl_001_01_ must be replaced before tbl_001_, which is its leading
        ' part. In the other order, "tbl_001_01_x" would become KUL.tfrm followed by "01_x".
        S = S.Replace("tbl_001_01_", KUL.tper)
        S = S.Replace("tbl_001_", KUL.tfrm)
        ' Str gives non-negative numbers a leading space, so Trim keeps the substituted values
        ' tight, e.g. tur 5 becomes "5", not " 5".
        S = S.Replace("<#01fisturu#>", Trim(Str(tur)))
        S = S.Replace("<#02fisnosu#>", Trim(Str(id)))
        S = S.Replace("<#03user#>", KUL.KOD)

        Return S

    End Function
    '-------------------------------------------------------------
    Public Sub YAZDIR_b(ByVal KID As Long, ByVal tur As Long, ByVal id As Long)
        Dim S As String = ""
        Dim alanx As New alan
        Dim Last_Line, Last_Column, Max_Lenght, J, K, Kayit As Long
        Dim KAD As String

        KAD = ""
        Dim BL As New DataTable

        ' Fetches only the B layout rows of this design. The ORDER BY on line, then column, lets
        ' the loops below build each output line left to right and move only forward through
        ' lines.
        S = "SELECT a_kid, a_id, a_bolum, a_satir, a_sutun, a_uzunluk, a_yasla, a_tip, a_alan, a_eboy, a_egen, a_efont, a_sifir"
        S = S + " FROM " & KUL.tfrm & "fisdizdet"
        S = S + " WHERE (a_kid = " & KID & ") AND (a_id = " & tur & ") AND (a_bolum = N'B')"
        S = S + " ORDER BY a_id, a_bolum, a_satir, a_sutun, a_uzunluk"
        BL = SQL_TABLO(S, "e_yaz", False, False, False)

        ' With no B layout there is no body and no page breaking. The A section already written
        ' stays in the file.
        If BL.Rows.Count <= 0 Then Exit Sub

        alanx.Satir = Val(Trim(BL.Rows(0).Item("a_satir").ToString))

        Last_Line = CL + 1 : If Last_Line <= 0 Then Last_Line = 1
        For J = 1 To (alanx.Satir - Last_Line)
            CL = CL + 1
            SATIR_YAZ(1, "", bilgi)
        Next
        ' Each data row prints the whole B layout once. Kayit is the row index handed to
        ' Cok_Satirli_Alan, and CL carries on from the previous record, so records stack down the
        ' page.
        For Kayit = 0 To DT.Rows.Count - 1
            KAD = ""
            alanx.clear()

            ' Layout row 0 opens the line buffer KAD. The remaining layout rows go through the J
            ' loop below with the same conversion steps.
            alanx.Alan = Trim(BL.Rows(0).Item("a_alan").ToString)
            alanx.Bolum = Trim(BL.Rows(0).Item("a_bolum").ToString)
            alanx.Satir = Val(Trim(BL.Rows(0).Item("a_satir").ToString))
            alanx.Sutun = Val(Trim(BL.Rows(0).Item("a_sutun").ToString))
            alanx.Tipi = Trim(BL.Rows(0).Item("a_tip").ToString)
            alanx.Uzunluk = Val(Trim(BL.Rows(0).Item("a_uzunluk").ToString))
            alanx.Yon = Trim(BL.Rows(0).Item("a_yasla").ToString)
            alanx.Evrak_Boy = Val(Trim(BL.Rows(0).Item("a_eboy").ToString))
            alanx.Evrak_En = Val(Trim(BL.Rows(0).Item("a_egen").ToString))
            alanx.Evrak_Font = Val(Trim(BL.Rows(0).Item("a_efont").ToString))
            alanx.Evrak_Sifir = Trim(BL.Rows(0).Item("a_sifir").ToString)

            MAXL_C = alanx.Satir

            Try
                Dim S99 As String = ""
                S99 = alanx.Alan
                ' Alan first holds the layout's field name and is replaced here by the value from
                ' DT. If the lookup throws, for instance because no DT column has that name,
                ' control goes to the Catch and Alan still holds the name, so it prints as literal
                ' text unless its type recomputes it.
                alanx.Alan = Cok_Satirli_Alan(alanx.Alan, CInt(Kayit))
                ' The raw value is added under the layout name saved in S99 before substitution,
                ' so only names YAZDIR registered from the D and E sections are summed. Val reads
                ' the leading number, giving 0 for non-numeric text. ToplamaEkle returns False for
                ' unregistered names and changes nothing.
                A_TOP.ToplamaEkle(S99, Val(alanx.Alan))
                ' Number-like types print the layout's zero text Evrak_Sifir in place of a zero
                ' value. Sayı keeps its raw text when non-zero, while the Para types below
                ' reformat it.
                If alanx.Tipi = "Sayı" Then If Val(alanx.Alan) = 0 Then alanx.Alan = alanx.Evrak_Sifir
                If alanx.Tipi = "Para" Then
                    If Val(alanx.Alan) = 0 Then
                        alanx.Alan = alanx.Evrak_Sifir
                    Else
                        ' Para follows the document-wide decimal setting chosen in YAZDIR from
                        ' a_kurus, whereas Para2 to Para5 fix 2 to 5 decimals. E.g. 1234.5 with
                        ' "###,###0.00" prints as 1,234.50 under a culture with comma grouping and
                        ' a period decimal.
                        alanx.Alan = Format(Val(alanx.Alan), AX.Evrak_KFormat)
                    End If
                End If
                If alanx.Tipi = "Para2" Then
                    If Val(alanx.Alan) = 0 Then
                        alanx.Alan = alanx.Evrak_Sifir
                    Else
                        alanx.Alan = Format(Val(alanx.Alan), "###,###0.00")
                    End If
                End If
                If alanx.Tipi = "Para3" Then
                    If Val(alanx.Alan) = 0 Then
                        alanx.Alan = alanx.Evrak_Sifir
                    Else
                        alanx.Alan = Format(Val(alanx.Alan), "###,###0.000")
                    End If
                End If
                If alanx.Tipi = "Para4" Then
                    If Val(alanx.Alan) = 0 Then
                        alanx.Alan = alanx.Evrak_Sifir
                    Else
                        alanx.Alan = Format(Val(alanx.Alan), "###,###0.0000")
                    End If
                End If
                If alanx.Tipi = "Para5" Then
                    If Val(alanx.Alan) = 0 Then
                        alanx.Alan = alanx.Evrak_Sifir
                    Else
                        alanx.Alan = Format(Val(alanx.Alan), "###,###0.00000")
                    End If
                End If
                ' The remaining types replace the value with text from SOKU or Eng_SOKU.SOKU2
                ' (given the value and the currency texts), from TTAR, or from the page counter.
                If alanx.Tipi = "Yazıyla" Then alanx.Alan = SOKU(alanx.Alan, Dov_Adi, Dov_Krs)
                If alanx.Tipi = "YazıylaEN" Then
                    Dim SK As New genel.Eng_SOKU
                    SK.Dov_Adi = Dov_Adi : SK.Dov_Krs = Dov_Krs
                    alanx.Alan = SK.SOKU2(alanx.Alan)
                End If
                If alanx.Tipi = "Saat" Then alanx.Alan = TTAR.SAAT()
                If alanx.Tipi = "Tarih" Then alanx.Alan = TTAR.TARIH()
                ' The page number is the value at the time the field is rendered, so a header
                ' printed after a page break already shows the new number.
                If alanx.Tipi = "SayfaNo" Then alanx.Alan = Str(Basilan_Sayfa_Nosu)
            Catch ex As Exception
                ' The Catch repeats only the types that can still produce text after a failed
                ' lookup or conversion. Time, date, page number and the SOKU conversions therefore
                ' still appear when the field name is not a DT column, while numeric types keep
                ' whatever text Alan held when the exception occurred.
                If alanx.Tipi = "Yazıyla" Then alanx.Alan = SOKU(alanx.Alan, Dov_Adi, Dov_Krs)
                If alanx.Tipi = "YazıylaEN" Then
                    Dim SK As New genel.Eng_SOKU
                    SK.Dov_Adi = Dov_Adi : SK.Dov_Krs = Dov_Krs
                    alanx.Alan = SK.SOKU2(alanx.Alan)
                End If
                If alanx.Tipi = "Saat" Then alanx.Alan = TTAR.SAAT()
                If alanx.Tipi = "Tarih" Then alanx.Alan = TTAR.TARIH()
                If alanx.Tipi = "SayfaNo" Then alanx.Alan = Str(Basilan_Sayfa_Nosu)
            End Try
            Dim SPC As String = ""
            ' Columns are 1-based: column 1 gets no leading spaces, column 10 gets nine.
            If alanx.Sutun > 1 Then SPC = New String(" ", (alanx.Sutun - 1))
            KAD = KAD & SPC & Yasla(alanx.Alan, alanx.Uzunluk, alanx.Yon)
            '-----------------------------------------------------------------
            Last_Line = alanx.Satir              'dosyaya yaz fonksiyonu daima -
            Last_Column = alanx.Sutun            'bir satır geriden çalışır
            Max_Lenght = alanx.Uzunluk           '-------------------------------
            'dönü tanımları------------------------------
            For J = 1 To BL.Rows.Count - 1
                alanx.clear()
                alanx.Alan = Trim(BL.Rows(CInt(J)).Item("a_alan").ToString)
                alanx.Bolum = Trim(BL.Rows(CInt(J)).Item("a_bolum").ToString)
                alanx.Satir = Val(Trim(BL.Rows(CInt(J)).Item("a_satir").ToString))
                alanx.Sutun = Val(Trim(BL.Rows(CInt(J)).Item("a_sutun").ToString))
                alanx.Tipi = Trim(BL.Rows(CInt(J)).Item("a_tip").ToString)
                alanx.Uzunluk = Val(Trim(BL.Rows(CInt(J)).Item("a_uzunluk").ToString))
                alanx.Yon = Trim(BL.Rows(CInt(J)).Item("a_yasla").ToString)
                alanx.Evrak_Boy = Val(Trim(BL.Rows(CInt(J)).Item("a_eboy").ToString))
                alanx.Evrak_En = Val(Trim(BL.Rows(CInt(J)).Item("a_egen").ToString))
                alanx.Evrak_Font = Val(Trim(BL.Rows(CInt(J)).Item("a_efont").ToString))
                alanx.Evrak_Sifir = Trim(BL.Rows(CInt(J)).Item("a_sifir").ToString)

                MAXL_C = alanx.Satir

                Try
                    Dim S99 As String = ""
                    S99 = alanx.Alan
                    ' Every remaining field reads the same data row Kayit, so one record's fields
                    ' can span several layout lines.
                    alanx.Alan = Cok_Satirli_Alan(alanx.Alan, CInt(Kayit))
                    A_TOP.ToplamaEkle(S99, Val(alanx.Alan))
                    If alanx.Tipi = "Sayı" Then If Val(alanx.Alan) = 0 Then alanx.Alan = alanx.Evrak_Sifir
                    If alanx.Tipi = "Para" Then
                        If Val(alanx.Alan) = 0 Then
                            alanx.Alan = alanx.Evrak_Sifir
                        Else
                            alanx.Alan = Format(Val(alanx.Alan), AX.Evrak_KFormat)
                        End If
                    End If
                    If alanx.Tipi = "Para2" Then
                        If Val(alanx.Alan) = 0 Then
                            alanx.Alan = alanx.Evrak_Sifir
                        Else
                            alanx.Alan = Format(Val(alanx.Alan), "###,###0.00")
                        End If
                    End If
                    If alanx.Tipi = "Para3" Then
                        If Val(alanx.Alan) = 0 Then
                            alanx.Alan = alanx.Evrak_Sifir
                        Else
                            alanx.Alan = Format(Val(alanx.Alan), "###,###0.000")
                        End If
                    End If
                    If alanx.Tipi = "Para4" Then
                        If Val(alanx.Alan) = 0 Then
                            alanx.Alan = alanx.Evrak_Sifir
                        Else
                            alanx.Alan = Format(Val(alanx.Alan), "###,###0.0000")
                        End If
                    End If
                    If alanx.Tipi = "Para5" Then
                        If Val(alanx.Alan) = 0 Then
                            alanx.Alan = alanx.Evrak_Sifir
                        Else
                            alanx.Alan = Format(Val(alanx.Alan), "###,###0.00000")
                        End If
                    End If
                    If alanx.Tipi = "Yazıyla" Then alanx.Alan = SOKU(alanx.Alan, Dov_Adi, Dov_Krs)
                    If alanx.Tipi = "YazıylaEN" Then
                        Dim SK As New genel.Eng_SOKU
                        SK.Dov_Adi = Dov_Adi : SK.Dov_Krs = Dov_Krs
                        alanx.Alan = SK.SOKU2(alanx.Alan)
                    End If
                    If alanx.Tipi = "Saat" Then alanx.Alan = TTAR.SAAT()
                    If alanx.Tipi = "Tarih" Then alanx.Alan = TTAR.TARIH()
                    If alanx.Tipi = "SayfaNo" Then alanx.Alan = Str(Basilan_Sayfa_Nosu)
                Catch ex As Exception
                    If alanx.Tipi = "Yazıyla" Then alanx.Alan = SOKU(alanx.Alan, Dov_Adi, Dov_Krs)
                    If alanx.Tipi = "YazıylaEN" Then
                        Dim SK As New genel.Eng_SOKU
                        SK.Dov_Adi = Dov_Adi : SK.Dov_Krs = Dov_Krs
                        alanx.Alan = SK.SOKU2(alanx.Alan)
                    End If
                    If alanx.Tipi = "Saat" Then alanx.Alan = TTAR.SAAT()
                    If alanx.Tipi = "Tarih" Then alanx.Alan = TTAR.TARIH()
                    If alanx.Tipi = "SayfaNo" Then alanx.Alan = Str(Basilan_Sayfa_Nosu)
                End Try
                '--------------------------------------------------------------------
                If alanx.Satir <> Last_Line Then
                    CL = CL + 1
                    SATIR_YAZ(1, KAD, bilgi)
                    For K = 1 To (alanx.Satir - Last_Line - 1)
                        CL = CL + 1
                        SATIR_YAZ(1, "", bilgi)
                    Next
                    Last_Line = alanx.Satir
                    Last_Column = 0
                    KAD = ""
                End If
                '-----------------------------------------------
                SPC = ""
                ' On the same line, the gap is measured from the end of the previous field, taken
                ' as Max_Lenght characters wide. E.g. a field at column 5 with width 10, followed
                ' by one at column 20, gives 20 - 5 - 10 = 5 spaces. A zero or negative gap adds
                ' nothing, so the value follows the previous one directly.
                If Last_Column > 0 Then
                    If (alanx.Sutun - Last_Column - Max_Lenght) > 0 Then
                        SPC = New String(" ", (alanx.Sutun - Last_Column - Max_Lenght))
                    End If
                Else
                    ' At the start of a line the padding is Sutun - 1 spaces, the same rule as for
                    ' layout row 0.
                    If (alanx.Sutun - Last_Column) > 0 Then
                        SPC = New String(" ", (alanx.Sutun - 1))
                    End If
                End If
                KAD = KAD & SPC & Yasla(alanx.Alan, alanx.Uzunluk, alanx.Yon)
                Last_Column = alanx.Sutun
                Max_Lenght = alanx.Uzunluk
            Next
            ' Writes the last buffered line of this record. CL is then the record's last line,
            ' which the page-break test below uses.
            CL = CL + 1
            SATIR_YAZ(1, KAD, bilgi)

            'SAYFA BİTTİ SONLANDIR ve yeni sayfanın üstbilgi kısmını yaz---------------------------------------
            If AX.Evrak_Ssonu = 1 Then
                If (CL + 1) > ilk_c Then
                    ' Before the break, section E prints the running totals. The page is then
                    ' padded with blank lines up to Evrak_Boy, so the next output starts at the
                    ' top of the next form.
                    YAZDIR_e(KID, tur, id)
                    If AX.Evrak_Boy > CL Then
                        Dim ES As Long = CL : Dim JP As Long
                        For JP = 1 To (AX.Evrak_Boy - ES)
                            CL = CL + 1
                            SATIR_YAZ(1, "", bilgi)
                        Next
                    End If
                    ' Chr(12) is the form-feed control character, sent only when the printer
                    ' setting asks for it. Like the font and ESC codes below, it is written
                    ' without the line-number prefix.
                    If KUL.PRM_prnson = XL_Evet Then SATIR_YAZ(1, Chr(12), False)
                    ' The page number is raised before the new page's A and D sections are
                    ' printed, so SayfaNo fields there show the new page.
                    Basilan_Sayfa_Nosu = Basilan_Sayfa_Nosu + 1
                    If AX.Evrak_Font <> 0 Then SATIR_YAZ(1, Chr(AX.Evrak_Font), False)
                    If KUL.PRM_prnbas <> "" Then SATIR_YAZ(1, Chr(27) & Chr(Val(KUL.PRM_prnbas)), False)
                    ' CL restarts at 0 after the control codes, so they do not count as form
                    ' lines.
                    CL = 0
                    For J = 1 To (alanx.Satir - Last_Line)
                        CL = CL + 1
                        SATIR_YAZ(1, "", bilgi)
                    Next
                    ' The new page repeats header A from data row 0, then section D with the
                    ' totals so far.
                    YAZDIR_ac(KID, "A", tur, id)
                    YAZDIR_d(KID, tur, id)
                    ' alanx.Satir still holds the last B field's line, so it is reloaded from the
                    ' first B row. Last_Line and the loop then pad from the current CL to that
                    ' line, as at the start of the method, before the next record.
                    alanx.Satir = Val(Trim(BL.Rows(0).Item("a_satir").ToString))
                    Last_Line = CL + 1 : If Last_Line <= 0 Then Last_Line = 1
                    For J = 1 To (alanx.Satir - Last_Line)
                        CL = CL + 1
                        SATIR_YAZ(1, "", bilgi)
                    Next
                End If
            End If
        Next
    End Sub
    '-------------------------------------------------------------
    Public Function Cok_Satirli_Alan(ByVal Fld As String, ByVal Satir As Integer) As String
        Dim cs, iPos(99) As Integer
        Dim i, sIndex As Integer
        cs = 0
        i = 0 : sIndex = 1

        Cok_Satirli_Alan = ""

        ' A prefix @01 to @30 selects that line of a multi-line column. Any other name, including
        ' @31 and above, is used whole as a column name.
        If Mid(Fld, 1, 3) = "@01" Then cs = 1
        If Mid(Fld, 1, 3) = "@02" Then cs = 2
        If Mid(Fld, 1, 3) = "@03" Then cs = 3
        If Mid(Fld, 1, 3) = "@04" Then cs = 4
        If Mid(Fld, 1, 3) = "@05" Then cs = 5
        If Mid(Fld, 1, 3) = "@06" Then cs = 6
        If Mid(Fld, 1, 3) = "@07" Then cs = 7
        If Mid(Fld, 1, 3) = "@08" Then cs = 8
        If Mid(Fld, 1, 3) = "@09" Then cs = 9
        If Mid(Fld, 1, 3) = "@10" Then cs = 10
        If Mid(Fld, 1, 3) = "@11" Then cs = 11
        If Mid(Fld, 1, 3) = "@12" Then cs = 12
        If Mid(Fld, 1, 3) = "@13" Then cs = 13
        If Mid(Fld, 1, 3) = "@14" Then cs = 14
        If Mid(Fld, 1, 3) = "@15" Then cs = 15
        If Mid(Fld, 1, 3) = "@16" Then cs = 16
        If Mid(Fld, 1, 3) = "@17" Then cs = 17
        If Mid(Fld, 1, 3) = "@18" Then cs = 18
        If Mid(Fld, 1, 3) = "@19" Then cs = 19
        If Mid(Fld, 1, 3) = "@20" Then cs = 20
        If Mid(Fld, 1, 3) = "@21" Then cs = 21
        If Mid(Fld, 1, 3) = "@22" Then cs = 22
        If Mid(Fld, 1, 3) = "@23" Then cs = 23
        If Mid(Fld, 1, 3) = "@24" Then cs = 24
        If Mid(Fld, 1, 3) = "@25" Then cs = 25
        If Mid(Fld, 1, 3) = "@26" Then cs = 26
        If Mid(Fld, 1, 3) = "@27" Then cs = 27
        If Mid(Fld, 1, 3) = "@28" Then cs = 28
        If Mid(Fld, 1, 3) = "@29" Then cs = 29
        If Mid(Fld, 1, 3) = "@30" Then cs = 30

        If cs = 0 Then
            ' Without a prefix, the whole value of the named column in data row Satir (a row index
            ' here, not a form line) is returned with CR and LF removed, so embedded line breaks
            ' collapse onto one line.
            Cok_Satirli_Alan = DT.Rows(Satir).Item(Fld).ToString
            Cok_Satirli_Alan = Cok_Satirli_Alan.Replace(vbLf, "")
            Cok_Satirli_Alan = Cok_Satirli_Alan.Replace(vbCr, "")
            Exit Function
        End If

        ' The three-character prefix is dropped to get the column name. Mid from 4 with length
        ' Len(Fld) simply runs to the end.
        Fld = Mid(Fld, 4, Len(Fld))
        Cok_Satirli_Alan = DT.Rows(Satir).Item(Fld).ToString()

        ' Only CR characters split lines, so text with bare LF counts as one line. At most 30 CR
        ' positions are recorded. Afterwards sIndex is one more than the number of CRs found, i.e.
        ' the number of lines.
        For i = 1 To Len(Cok_Satirli_Alan)
            If Mid(Cok_Satirli_Alan, i, 1) = Chr(13) Then
                iPos(sIndex) = i
                sIndex = sIndex + 1
                If sIndex > 30 Then Exit For
            End If
        Next

        If cs = 1 Then
            Try
                Cok_Satirli_Alan = Mid(Cok_Satirli_Alan, 1, iPos(1) - 1)
            Catch ex As Exception
                If Mid(Cok_Satirli_Alan, 1, 1) = "@" Then Cok_Satirli_Alan = ""
            End Try
            Cok_Satirli_Alan = Cok_Satirli_Alan.Replace(vbLf, "")
            Cok_Satirli_Alan = Cok_Satirli_Alan.Replace(vbCr, "")
            Exit Function
        End If
        Try
            ' Worked example for "AB"+CrLf+"CD"+CrLf+"EF": the CRs are at 3 and 7, and sIndex is
            ' 3. @02 takes Mid(s, 4, 4), i.e. LF, C, D, CR, which gives "CD" after stripping. @03
            ' equals sIndex and takes everything from position 8, giving "EF". @04 reads unused
            ' zero slots and gets Mid(s, 1, 0), an empty string.
            If cs = sIndex Then
                Cok_Satirli_Alan = Mid(Cok_Satirli_Alan, iPos(cs - 1) + 1, Len(Cok_Satirli_Alan))
            Else
                Cok_Satirli_Alan = Mid(Cok_Satirli_Alan, iPos(cs - 1) + 1, (iPos(cs) - iPos(cs - 1)))
            End If
        Catch ex As Exception
            ' A Mid call that throws yields an empty field, not an error for the caller.
            Cok_Satirli_Alan = ""
        End Try
        Cok_Satirli_Alan = Cok_Satirli_Alan.Replace(vbLf, "")
        Cok_Satirli_Alan = Cok_Satirli_Alan.Replace(vbCr, "")
        Exit Function
    End Function
    ''' <summary>
    ''' Prints one static section by its letter (called with A and C) and reads every value from
    ''' data row 0, so header and footer fields show the first record. Unlike YAZDIR_b, it adds
    ''' nothing to the totals. Line placement and spacing follow the same rules as the body printer.
    ''' </summary>
    Public Sub YAZDIR_ac(ByVal KID As Long, ByVal BOLUM_AC As String, ByVal tur As Long, ByVal id As Long)
        Dim S As String = ""
        Dim alanx As New alan
        Dim Last_Line, Last_Column, Max_Lenght, J, K As Long
        Dim KAD As String

        S = ""
        Dim BL As New DataTable

        S = "SELECT a_kid,  a_id, a_bolum, a_satir, a_sutun, a_uzunluk, a_yasla, a_tip, a_alan, a_eboy, a_egen, a_efont, a_sifir"
        S = S + " FROM " & KUL.tfrm & "fisdizdet"
        ' The section letter is embedded in the SQL text with any single quote doubled.
        S = S + " WHERE (a_kid = " & KID & ") AND  (a_id = " & tur & ") AND (a_bolum = N'" & Replace(BOLUM_AC, "'", "''") & "')"
        S = S + " ORDER BY a_id, a_bolum, a_satir, a_sutun, a_uzunluk"
        BL = SQL_TABLO(S, "e_yaz", False, False, False)

        ' A section with no layout rows is skipped and CL does not move.
        If BL.Rows.Count <= 0 Then Exit Sub
        KAD = ""
        alanx.Satir = Val(Trim(BL.Rows(0).Item("a_satir").ToString))

        ' Pads from the current CL to the section's first line, as in YAZDIR_b. A section whose
        ' first line is already passed starts on the next line.
        Last_Line = CL + 1 : If Last_Line <= 0 Then Last_Line = 1
        For J = 1 To (alanx.Satir - Last_Line)
            CL = CL + 1
            SATIR_YAZ(1, "", bilgi)
        Next

        alanx.clear()

        alanx.Alan = Trim(BL.Rows(0).Item("a_alan").ToString)
        alanx.Bolum = Trim(BL.Rows(0).Item("a_bolum").ToString)
        alanx.Satir = Val(Trim(BL.Rows(0).Item("a_satir").ToString))
        alanx.Sutun = Val(Trim(BL.Rows(0).Item("a_sutun").ToString))
        alanx.Tipi = Trim(BL.Rows(0).Item("a_tip").ToString)
        alanx.Uzunluk = Val(Trim(BL.Rows(0).Item("a_uzunluk").ToString))
        alanx.Yon = Trim(BL.Rows(0).Item("a_yasla").ToString)
        alanx.Evrak_Boy = Val(Trim(BL.Rows(0).Item("a_eboy").ToString))
        alanx.Evrak_En = Val(Trim(BL.Rows(0).Item("a_egen").ToString))
        alanx.Evrak_Font = Val(Trim(BL.Rows(0).Item("a_efont").ToString))
        alanx.Evrak_Sifir = Trim(BL.Rows(0).Item("a_sifir").ToString)

        MAXL_A = alanx.Satir

        Try
            ' Data row 0 supplies the value. A name that is not a DT column goes through the Catch
            ' and prints as its own text.
            alanx.Alan = Cok_Satirli_Alan(alanx.Alan, 0)
            If alanx.Tipi = "Sayı" Then If Val(alanx.Alan) = 0 Then alanx.Alan = alanx.Evrak_Sifir
            If alanx.Tipi = "Para" Then
                If Val(alanx.Alan) = 0 Then
                    alanx.Alan = alanx.Evrak_Sifir
                Else
                    alanx.Alan = Format(Val(alanx.Alan), AX.Evrak_KFormat)
                End If
            End If
            If alanx.Tipi = "Para2" Then
                If Val(alanx.Alan) = 0 Then
                    alanx.Alan = alanx.Evrak_Sifir
                Else
                    alanx.Alan = Format(Val(alanx.Alan), "###,###0.00")
                End If
            End If
            If alanx.Tipi = "Para3" Then
                If Val(alanx.Alan) = 0 Then
                    alanx.Alan = alanx.Evrak_Sifir
                Else
                    alanx.Alan = Format(Val(alanx.Alan), "###,###0.000")
                End If
            End If
            If alanx.Tipi = "Para4" Then
                If Val(alanx.Alan) = 0 Then
                    alanx.Alan = alanx.Evrak_Sifir
                Else
                    alanx.Alan = Format(Val(alanx.Alan), "###,###0.0000")
                End If
            End If
            If alanx.Tipi = "Para5" Then
                If Val(alanx.Alan) = 0 Then
                    alanx.Alan = alanx.Evrak_Sifir
                Else
                    alanx.Alan = Format(Val(alanx.Alan), "###,###0.00000")
                End If
            End If
            If alanx.Tipi = "Yazıyla" Then alanx.Alan = SOKU(alanx.Alan, Dov_Adi, Dov_Krs)
            If alanx.Tipi = "YazıylaEN" Then
                Dim SK As New genel.Eng_SOKU
                SK.Dov_Adi = Dov_Adi : SK.Dov_Krs = Dov_Krs
                alanx.Alan = SK.SOKU2(alanx.Alan)
            End If
            If alanx.Tipi = "Saat" Then alanx.Alan = TTAR.SAAT()
            If alanx.Tipi = "Tarih" Then alanx.Alan = TTAR.TARIH()
            If alanx.Tipi = "SayfaNo" Then alanx.Alan = Str(Basilan_Sayfa_Nosu)
        Catch ex As Exception
            If alanx.Tipi = "Yazıyla" Then alanx.Alan = SOKU(alanx.Alan, Dov_Adi, Dov_Krs)
            If alanx.Tipi = "YazıylaEN" Then
                Dim SK As New genel.Eng_SOKU
                SK.Dov_Adi = Dov_Adi : SK.Dov_Krs = Dov_Krs
                alanx.Alan = SK.SOKU2(alanx.Alan)
            End If
            If alanx.Tipi = "Saat" Then alanx.Alan = TTAR.SAAT()
            If alanx.Tipi = "Tarih" Then alanx.Alan = TTAR.TARIH()
            If alanx.Tipi = "SayfaNo" Then alanx.Alan = Str(Basilan_Sayfa_Nosu)
        End Try
        Dim SPC As String = ""
        If alanx.Sutun > 1 Then SPC = New String(" ", (alanx.Sutun - 1))
        KAD = KAD & SPC & Yasla(alanx.Alan, alanx.Uzunluk, alanx.Yon)
        '-----------------------------------------------------------------
        Last_Line = alanx.Satir              'dosyaya yaz fonksiyonu daima -
        Last_Column = alanx.Sutun            'bir satır geriden çalışır
        Max_Lenght = alanx.Uzunluk           '-------------------------------
        'dönü tanımları------------------------------
        For J = 1 To BL.Rows.Count - 1
            alanx.clear()
            alanx.Alan = Trim(BL.Rows(CInt(J)).Item("a_alan").ToString)
            alanx.Bolum = Trim(BL.Rows(CInt(J)).Item("a_bolum").ToString)
            alanx.Satir = Val(Trim(BL.Rows(CInt(J)).Item("a_satir").ToString))
            alanx.Sutun = Val(Trim(BL.Rows(CInt(J)).Item("a_sutun").ToString))
            alanx.Tipi = Trim(BL.Rows(CInt(J)).Item("a_tip").ToString)
            alanx.Uzunluk = Val(Trim(BL.Rows(CInt(J)).Item("a_uzunluk").ToString))
            alanx.Yon = Trim(BL.Rows(CInt(J)).Item("a_yasla").ToString)
            alanx.Evrak_Boy = Val(Trim(BL.Rows(CInt(J)).Item("a_eboy").ToString))
            alanx.Evrak_En = Val(Trim(BL.Rows(CInt(J)).Item("a_egen").ToString))
            alanx.Evrak_Font = Val(Trim(BL.Rows(CInt(J)).Item("a_efont").ToString))
            alanx.Evrak_Sifir = Trim(BL.Rows(CInt(J)).Item("a_sifir").ToString)

            MAXL_A = alanx.Satir
            Try
                ' The remaining fields of the section also read data row 0.
                alanx.Alan = Cok_Satirli_Alan(alanx.Alan, 0)
                If alanx.Tipi = "Sayı" Then If Val(alanx.Alan) = 0 Then alanx.Alan = alanx.Evrak_Sifir
                If alanx.Tipi = "Para" Then
                    If Val(alanx.Alan) = 0 Then
                        alanx.Alan = alanx.Evrak_Sifir
                    Else
                        alanx.Alan = Format(Val(alanx.Alan), AX.Evrak_KFormat)
                    End If
                End If
                If alanx.Tipi = "Para2" Then
                    If Val(alanx.Alan) = 0 Then
                        alanx.Alan = alanx.Evrak_Sifir
                    Else
                        alanx.Alan = Format(Val(alanx.Alan), "###,###0.00")
                    End If
                End If
                If alanx.Tipi = "Para3" Then
                    If Val(alanx.Alan) = 0 Then
                        alanx.Alan = alanx.Evrak_Sifir
                    Else
                        alanx.Alan = Format(Val(alanx.Alan), "###,###0.000")
                    End If
                End If
                If alanx.Tipi = "Para4" Then
                    If Val(alanx.Alan) = 0 Then
                        alanx.Alan = alanx.Evrak_Sifir
                    Else
                        alanx.Alan = Format(Val(alanx.Alan), "###,###0.0000")
                    End If
                End If
                If alanx.Tipi = "Para5" Then
                    If Val(alanx.Alan) = 0 Then
                        alanx.Alan = alanx.Evrak_Sifir
                    Else
                        alanx.Alan = Format(Val(alanx.Alan), "###,###0.00000")
                    End If
                End If
                If alanx.Tipi = "Yazıyla" Then alanx.Alan = SOKU(alanx.Alan, Dov_Adi, Dov_Krs)
                If alanx.Tipi = "YazıylaEN" Then
                    Dim SK As New genel.Eng_SOKU
                    SK.Dov_Adi = Dov_Adi : SK.Dov_Krs = Dov_Krs
                    alanx.Alan = SK.SOKU2(alanx.Alan)
                End If
                If alanx.Tipi = "Saat" Then alanx.Alan = TTAR.SAAT()
                If alanx.Tipi = "Tarih" Then alanx.Alan = TTAR.TARIH()
                If alanx.Tipi = "SayfaNo" Then alanx.Alan = Str(Basilan_Sayfa_Nosu)
            Catch ex As Exception
                If alanx.Tipi = "Yazıyla" Then alanx.Alan = SOKU(alanx.Alan, Dov_Adi, Dov_Krs)
                If alanx.Tipi = "YazıylaEN" Then
                    Dim SK As New genel.Eng_SOKU
                    SK.Dov_Adi = Dov_Adi : SK.Dov_Krs = Dov_Krs
                    alanx.Alan = SK.SOKU2(alanx.Alan)
                End If
                If alanx.Tipi = "Saat" Then alanx.Alan = TTAR.SAAT()
                If alanx.Tipi = "Tarih" Then alanx.Alan = TTAR.TARIH()
                If alanx.Tipi = "SayfaNo" Then alanx.Alan = Str(Basilan_Sayfa_Nosu)
            End Try
            '--------------------------------------------------------------------
            If alanx.Satir <> Last_Line Then
                CL = CL + 1
                SATIR_YAZ(1, KAD, bilgi)
                For K = 1 To (alanx.Satir - Last_Line - 1)
                    CL = CL + 1
                    SATIR_YAZ(1, "", bilgi)
                Next
                Last_Line = alanx.Satir
                Last_Column = 0
                KAD = ""
            End If
            '-----------------------------------------------
            SPC = ""
            If Last_Column > 0 Then
                If (alanx.Sutun - Last_Column - Max_Lenght) > 0 Then
                    SPC = New String(" ", (alanx.Sutun - Last_Column - Max_Lenght))
                End If
            Else
                If (alanx.Sutun - Last_Column) > 0 Then
                    SPC = New String(" ", (alanx.Sutun - 1))
                End If
            End If
            KAD = KAD & SPC & Yasla(alanx.Alan, alanx.Uzunluk, alanx.Yon)
            Last_Column = alanx.Sutun
            Max_Lenght = alanx.Uzunluk
        Next
        ' Writes the section's last buffered line, after which CL is the line number of that line.
        CL = CL + 1
        SATIR_YAZ(1, KAD, bilgi)
    End Sub
    '---------------------------------------------------------------------
    Public Sub YAZDIR_d(ByVal KID As Long, ByVal tur As Long, ByVal id As Long)
        Dim S As String = ""
        Dim alanx As New alan
        Dim Last_Line, Last_Column, Max_Lenght, J, K As Long
        Dim KAD As String

        S = ""
        Dim BL As New DataTable

        ' In section D the fields name running totals, not DT columns. Within this class, D is
        ' printed only on pages opened by a page break in YAZDIR_b, right after header A, so it
        ' shows the sums of the records on earlier pages.
        S = "SELECT a_kid, a_id, a_bolum, a_satir, a_sutun, a_uzunluk, a_yasla, a_tip, a_alan, a_eboy, a_egen, a_efont, a_sifir"
        S = S + " FROM " & KUL.tfrm & "fisdizdet"
        S = S + " WHERE (a_kid = " & KID & ") AND (a_id = " & tur & ") AND (a_bolum = N'D')"
        S = S + " ORDER BY a_id, a_bolum, a_satir, a_sutun, a_uzunluk"
        BL = SQL_TABLO(S, "e_yaz", False, False, False)

        If BL.Rows.Count <= 0 Then Exit Sub

        KAD = ""
        alanx.Satir = Val(Trim(BL.Rows(0).Item("a_satir").ToString))
        ' D starts at its first layout line unless the header already reaches past it.
        Last_Line = CL + 1 : If Last_Line <= 0 Then Last_Line = 1
        For J = 1 To (alanx.Satir - Last_Line)
            CL = CL + 1
            SATIR_YAZ(1, "", bilgi)
        Next

        alanx.clear()

        alanx.Alan = Trim(BL.Rows(0).Item("a_alan").ToString)
        alanx.Bolum = Trim(BL.Rows(0).Item("a_bolum").ToString)
        alanx.Satir = Val(Trim(BL.Rows(0).Item("a_satir").ToString))
        alanx.Sutun = Val(Trim(BL.Rows(0).Item("a_sutun").ToString))
        alanx.Tipi = Trim(BL.Rows(0).Item("a_tip").ToString)
        alanx.Uzunluk = Val(Trim(BL.Rows(0).Item("a_uzunluk").ToString))
        alanx.Yon = Trim(BL.Rows(0).Item("a_yasla").ToString)
        alanx.Evrak_Boy = Val(Trim(BL.Rows(0).Item("a_eboy").ToString))
        alanx.Evrak_En = Val(Trim(BL.Rows(0).Item("a_egen").ToString))
        alanx.Evrak_Font = Val(Trim(BL.Rows(0).Item("a_efont").ToString))
        alanx.Evrak_Sifir = Trim(BL.Rows(0).Item("a_sifir").ToString)

        MAXL_A = alanx.Satir

        Try
            ' A_TOP.Deger turns a registered name into its total as text from Str, which always
            ' uses a period for decimals. The Val calls below read it back the same way in any
            ' culture, and a zero total prints as Evrak_Sifir.
            alanx.Alan = A_TOP.Deger(alanx.Alan)
            If alanx.Tipi = "Sayı" Then If Val(alanx.Alan) = 0 Then alanx.Alan = alanx.Evrak_Sifir
            If alanx.Tipi = "Para" Then
                If Val(alanx.Alan) = 0 Then
                    alanx.Alan = alanx.Evrak_Sifir
                Else
                    alanx.Alan = Format(Val(alanx.Alan), AX.Evrak_KFormat)
                End If
            End If
            If alanx.Tipi = "Para2" Then
                If Val(alanx.Alan) = 0 Then
                    alanx.Alan = alanx.Evrak_Sifir
                Else
                    alanx.Alan = Format(Val(alanx.Alan), "###,###0.00")
                End If
            End If
            If alanx.Tipi = "Para3" Then
                If Val(alanx.Alan) = 0 Then
                    alanx.Alan = alanx.Evrak_Sifir
                Else
                    alanx.Alan = Format(Val(alanx.Alan), "###,###0.000")
                End If
            End If
            If alanx.Tipi = "Para4" Then
                If Val(alanx.Alan) = 0 Then
                    alanx.Alan = alanx.Evrak_Sifir
                Else
                    alanx.Alan = Format(Val(alanx.Alan), "###,###0.0000")
                End If
            End If
            If alanx.Tipi = "Para5" Then
                If Val(alanx.Alan) = 0 Then
                    alanx.Alan = alanx.Evrak_Sifir
                Else
                    alanx.Alan = Format(Val(alanx.Alan), "###,###0.00000")
                End If
            End If
            If alanx.Tipi = "Yazıyla" Then alanx.Alan = SOKU(alanx.Alan, Dov_Adi, Dov_Krs)
            If alanx.Tipi = "YazıylaEN" Then
                Dim SK As New genel.Eng_SOKU
                SK.Dov_Adi = Dov_Adi : SK.Dov_Krs = Dov_Krs
                alanx.Alan = SK.SOKU2(alanx.Alan)
            End If
            If alanx.Tipi = "Saat" Then alanx.Alan = TTAR.SAAT()
            If alanx.Tipi = "Tarih" Then alanx.Alan = TTAR.TARIH()
            If alanx.Tipi = "SayfaNo" Then alanx.Alan = Str(Basilan_Sayfa_Nosu)
        Catch ex As Exception
            If alanx.Tipi = "Yazıyla" Then alanx.Alan = SOKU(alanx.Alan, Dov_Adi, Dov_Krs)
            If alanx.Tipi = "YazıylaEN" Then
                Dim SK As New genel.Eng_SOKU
                SK.Dov_Adi = Dov_Adi : SK.Dov_Krs = Dov_Krs
                alanx.Alan = SK.SOKU2(alanx.Alan)
            End If
            If alanx.Tipi = "Saat" Then alanx.Alan = TTAR.SAAT()
            If alanx.Tipi = "Tarih" Then alanx.Alan = TTAR.TARIH()
            If alanx.Tipi = "SayfaNo" Then alanx.Alan = Str(Basilan_Sayfa_Nosu)
        End Try
        Dim SPC As String = ""
        If alanx.Sutun > 1 Then SPC = New String(" ", (alanx.Sutun - 1))
        KAD = KAD & SPC & Yasla(alanx.Alan, alanx.Uzunluk, alanx.Yon)
        '-----------------------------------------------------------------
        Last_Line = alanx.Satir              'dosyaya yaz fonksiyonu daima -
        Last_Column = alanx.Sutun            'bir satır geriden çalışır
        Max_Lenght = alanx.Uzunluk           '-------------------------------
        'dönü tanımları------------------------------
        For J = 1 To BL.Rows.Count - 1
            alanx.clear()
            alanx.Alan = Trim(BL.Rows(CInt(J)).Item("a_alan").ToString)
            alanx.Bolum = Trim(BL.Rows(CInt(J)).Item("a_bolum").ToString)
            alanx.Satir = Val(Trim(BL.Rows(CInt(J)).Item("a_satir").ToString))
            alanx.Sutun = Val(Trim(BL.Rows(CInt(J)).Item("a_sutun").ToString))
            alanx.Tipi = Trim(BL.Rows(CInt(J)).Item("a_tip").ToString)
            alanx.Uzunluk = Val(Trim(BL.Rows(CInt(J)).Item("a_uzunluk").ToString))
            alanx.Yon = Trim(BL.Rows(CInt(J)).Item("a_yasla").ToString)
            alanx.Evrak_Boy = Val(Trim(BL.Rows(CInt(J)).Item("a_eboy").ToString))
            alanx.Evrak_En = Val(Trim(BL.Rows(CInt(J)).Item("a_egen").ToString))
            alanx.Evrak_Font = Val(Trim(BL.Rows(CInt(J)).Item("a_efont").ToString))
            alanx.Evrak_Sifir = Trim(BL.Rows(CInt(J)).Item("a_sifir").ToString)

            MAXL_A = alanx.Satir
            Try
                ' The remaining fields also resolve through the running totals, each under its own
                ' a_alan name.
                alanx.Alan = A_TOP.Deger(alanx.Alan)
                If alanx.Tipi = "Sayı" Then If Val(alanx.Alan) = 0 Then alanx.Alan = alanx.Evrak_Sifir
                If alanx.Tipi = "Para" Then
                    If Val(alanx.Alan) = 0 Then
                        alanx.Alan = alanx.Evrak_Sifir
                    Else
                        alanx.Alan = Format(Val(alanx.Alan), AX.Evrak_KFormat)
                    End If
                End If
                If alanx.Tipi = "Para2" Then
                    If Val(alanx.Alan) = 0 Then
                        alanx.Alan = alanx.Evrak_Sifir
                    Else
                        alanx.Alan = Format(Val(alanx.Alan), "###,###0.00")
                    End If
                End If
                If alanx.Tipi = "Para3" Then
                    If Val(alanx.Alan) = 0 Then
                        alanx.Alan = alanx.Evrak_Sifir
                    Else
                        alanx.Alan = Format(Val(alanx.Alan), "###,###0.000")
                    End If
                End If
                If alanx.Tipi = "Para4" Then
                    If Val(alanx.Alan) = 0 Then
                        alanx.Alan = alanx.Evrak_Sifir
                    Else
                        alanx.Alan = Format(Val(alanx.Alan), "###,###0.0000")
                    End If
                End If
                If alanx.Tipi = "Para5" Then
                    If Val(alanx.Alan) = 0 Then
                        alanx.Alan = alanx.Evrak_Sifir
                    Else
                        alanx.Alan = Format(Val(alanx.Alan), "###,###0.00000")
                    End If
                End If
                If alanx.Tipi = "Yazıyla" Then alanx.Alan = SOKU(alanx.Alan, Dov_Adi, Dov_Krs)
                If alanx.Tipi = "YazıylaEN" Then
                    Dim SK As New genel.Eng_SOKU
                    SK.Dov_Adi = Dov_Adi : SK.Dov_Krs = Dov_Krs
                    alanx.Alan = SK.SOKU2(alanx.Alan)
                End If
                If alanx.Tipi = "Saat" Then alanx.Alan = TTAR.SAAT()
                If alanx.Tipi = "Tarih" Then alanx.Alan = TTAR.TARIH()
                If alanx.Tipi = "SayfaNo" Then alanx.Alan = Str(Basilan_Sayfa_Nosu)
            Catch ex As Exception
                If alanx.Tipi = "Yazıyla" Then alanx.Alan = SOKU(alanx.Alan, Dov_Adi, Dov_Krs)
                If alanx.Tipi = "YazıylaEN" Then
                    Dim SK As New genel.Eng_SOKU
                    SK.Dov_Adi = Dov_Adi : SK.Dov_Krs = Dov_Krs
                    alanx.Alan = SK.SOKU2(alanx.Alan)
                End If
                If alanx.Tipi = "Saat" Then alanx.Alan = TTAR.SAAT()
                If alanx.Tipi = "Tarih" Then alanx.Alan = TTAR.TARIH()
                If alanx.Tipi = "SayfaNo" Then alanx.Alan = Str(Basilan_Sayfa_Nosu)
            End Try
            '--------------------------------------------------------------------
            If alanx.Satir <> Last_Line Then
                CL = CL + 1
                SATIR_YAZ(1, KAD, bilgi)
                For K = 1 To (alanx.Satir - Last_Line - 1)
                    CL = CL + 1
                    SATIR_YAZ(1, "", bilgi)
                Next
                Last_Line = alanx.Satir
                Last_Column = 0
                KAD = ""
            End If
            '-----------------------------------------------
            SPC = ""
            If Last_Column > 0 Then
                If (alanx.Sutun - Last_Column - Max_Lenght) > 0 Then
                    SPC = New String(" ", (alanx.Sutun - Last_Column - Max_Lenght))
                End If
            Else
                If (alanx.Sutun - Last_Column) > 0 Then
                    SPC = New String(" ", (alanx.Sutun - 1))
                End If
            End If
            KAD = KAD & SPC & Yasla(alanx.Alan, alanx.Uzunluk, alanx.Yon)
            Last_Column = alanx.Sutun
            Max_Lenght = alanx.Uzunluk
        Next
        ' Writes the last D line. YAZDIR_b then pads from here to the first B line of the new
        ' page.
        CL = CL + 1
        SATIR_YAZ(1, KAD, bilgi)
    End Sub
    '-------------------------------------------------------------

    Public Sub YAZDIR_e(ByVal KID As Long, ByVal tur As Long, ByVal id As Long)
        Dim S As String = ""
        Dim alanx As New alan
        Dim Last_Line, Last_Column, Max_Lenght, J, K As Long
        Dim KAD As String

        S = ""
        Dim BL As New DataTable

        ' Section E prints the running totals the same way as D. Within this class it is called
        ' only just before a page break, so it closes each page that is followed by another one.
        S = "SELECT a_kid, a_id, a_bolum, a_satir, a_sutun, a_uzunluk, a_yasla, a_tip, a_alan, a_eboy, a_egen, a_efont, a_sifir"
        S = S + " FROM " & KUL.tfrm & "fisdizdet"
        S = S + " WHERE (a_kid = " & KID & ") AND (a_id = " & tur & ") AND (a_bolum = N'E')"
        S = S + " ORDER BY a_id, a_bolum, a_satir, a_sutun, a_uzunluk"
        BL = SQL_TABLO(S, "e_yaz", False, False, False)

        If BL.Rows.Count <= 0 Then Exit Sub

        KAD = ""
        alanx.Satir = Val(Trim(BL.Rows(0).Item("a_satir").ToString))
        ' E starts at its first layout line if CL has not reached it. Otherwise it follows
        ' directly after the last body line.
        Last_Line = CL + 1 : If Last_Line <= 0 Then Last_Line = 1
        For J = 1 To (alanx.Satir - Last_Line)
            CL = CL + 1
            SATIR_YAZ(1, "", bilgi)
        Next

        alanx.clear()

        alanx.Alan = Trim(BL.Rows(0).Item("a_alan").ToString)
        alanx.Bolum = Trim(BL.Rows(0).Item("a_bolum").ToString)
        alanx.Satir = Val(Trim(BL.Rows(0).Item("a_satir").ToString))
        alanx.Sutun = Val(Trim(BL.Rows(0).Item("a_sutun").ToString))
        alanx.Tipi = Trim(BL.Rows(0).Item("a_tip").ToString)
        alanx.Uzunluk = Val(Trim(BL.Rows(0).Item("a_uzunluk").ToString))
        alanx.Yon = Trim(BL.Rows(0).Item("a_yasla").ToString)
        alanx.Evrak_Boy = Val(Trim(BL.Rows(0).Item("a_eboy").ToString))
        alanx.Evrak_En = Val(Trim(BL.Rows(0).Item("a_egen").ToString))
        alanx.Evrak_Font = Val(Trim(BL.Rows(0).Item("a_efont").ToString))
        alanx.Evrak_Sifir = Trim(BL.Rows(0).Item("a_sifir").ToString)

        MAXL_A = alanx.Satir

        Try
            ' The totals cover all records printed so far, including those on earlier pages.
            alanx.Alan = A_TOP.Deger(alanx.Alan)
            If alanx.Tipi = "Sayı" Then If Val(alanx.Alan) = 0 Then alanx.Alan = alanx.Evrak_Sifir
            If alanx.Tipi = "Para" Then
                If Val(alanx.Alan) = 0 Then
                    alanx.Alan = alanx.Evrak_Sifir
                Else
                    alanx.Alan = Format(Val(alanx.Alan), AX.Evrak_KFormat)
                End If
            End If
            If alanx.Tipi = "Para2" Then
                If Val(alanx.Alan) = 0 Then
                    alanx.Alan = alanx.Evrak_Sifir
                Else
                    alanx.Alan = Format(Val(alanx.Alan), "###,###0.00")
                End If
            End If
            If alanx.Tipi = "Para3" Then
                If Val(alanx.Alan) = 0 Then
                    alanx.Alan = alanx.Evrak_Sifir
                Else
                    alanx.Alan = Format(Val(alanx.Alan), "###,###0.000")
                End If
            End If
            If alanx.Tipi = "Para4" Then
                If Val(alanx.Alan) = 0 Then
                    alanx.Alan = alanx.Evrak_Sifir
                Else
                    alanx.Alan = Format(Val(alanx.Alan), "###,###0.0000")
                End If
            End If
            If alanx.Tipi = "Para5" Then
                If Val(alanx.Alan) = 0 Then
                    alanx.Alan = alanx.Evrak_Sifir
                Else
                    alanx.Alan = Format(Val(alanx.Alan), "###,###0.00000")
                End If
            End If
            If alanx.Tipi = "Yazıyla" Then alanx.Alan = SOKU(alanx.Alan, Dov_Adi, Dov_Krs)
            If alanx.Tipi = "YazıylaEN" Then
                Dim SK As New genel.Eng_SOKU
                SK.Dov_Adi = Dov_Adi : SK.Dov_Krs = Dov_Krs
                alanx.Alan = SK.SOKU2(alanx.Alan)
            End If
            If alanx.Tipi = "Saat" Then alanx.Alan = TTAR.SAAT()
            If alanx.Tipi = "Tarih" Then alanx.Alan = TTAR.TARIH()
            If alanx.Tipi = "SayfaNo" Then alanx.Alan = Str(Basilan_Sayfa_Nosu)
        Catch ex As Exception
            If alanx.Tipi = "Yazıyla" Then alanx.Alan = SOKU(alanx.Alan, Dov_Adi, Dov_Krs)
            If alanx.Tipi = "YazıylaEN" Then
                Dim SK As New genel.Eng_SOKU
                SK.Dov_Adi = Dov_Adi : SK.Dov_Krs = Dov_Krs
                alanx.Alan = SK.SOKU2(alanx.Alan)
            End If
            If alanx.Tipi = "Saat" Then alanx.Alan = TTAR.SAAT()
            If alanx.Tipi = "Tarih" Then alanx.Alan = TTAR.TARIH()
            If alanx.Tipi = "SayfaNo" Then alanx.Alan = Str(Basilan_Sayfa_Nosu)
        End Try
        Dim SPC As String = ""
        If alanx.Sutun > 1 Then SPC = New String(" ", (alanx.Sutun - 1))
        KAD = KAD & SPC & Yasla(alanx.Alan, alanx.Uzunluk, alanx.Yon)
        '-----------------------------------------------------------------
        Last_Line = alanx.Satir              'dosyaya yaz fonksiyonu daima -
        Last_Column = alanx.Sutun            'bir satır geriden çalışır
        Max_Lenght = alanx.Uzunluk           '-------------------------------
        'dönü tanımları------------------------------
        For J = 1 To BL.Rows.Count - 1
            alanx.clear()
            alanx.Alan = Trim(BL.Rows(CInt(J)).Item("a_alan").ToString)
            alanx.Bolum = Trim(BL.Rows(CInt(J)).Item("a_bolum").ToString)
            alanx.Satir = Val(Trim(BL.Rows(CInt(J)).Item("a_satir").ToString))
            alanx.Sutun = Val(Trim(BL.Rows(CInt(J)).Item("a_sutun").ToString))
            alanx.Tipi = Trim(BL.Rows(CInt(J)).Item("a_tip").ToString)
            alanx.Uzunluk = Val(Trim(BL.Rows(CInt(J)).Item("a_uzunluk").ToString))
            alanx.Yon = Trim(BL.Rows(CInt(J)).Item("a_yasla").ToString)
            alanx.Evrak_Boy = Val(Trim(BL.Rows(CInt(J)).Item("a_eboy").ToString))
            alanx.Evrak_En = Val(Trim(BL.Rows(CInt(J)).Item("a_egen").ToString))
            alanx.Evrak_Font = Val(Trim(BL.Rows(CInt(J)).Item("a_efont").ToString))
            alanx.Evrak_Sifir = Trim(BL.Rows(CInt(J)).Item("a_sifir").ToString)

            MAXL_A = alanx.Satir
            Try
                ' The remaining fields read their totals the same way.
                alanx.Alan = A_TOP.Deger(alanx.Alan)
                If alanx.Tipi = "Sayı" Then If Val(alanx.Alan) = 0 Then alanx.Alan = alanx.Evrak_Sifir
                If alanx.Tipi = "Para" Then
                    If Val(alanx.Alan) = 0 Then
                        alanx.Alan = alanx.Evrak_Sifir
                    Else
                        alanx.Alan = Format(Val(alanx.Alan), AX.Evrak_KFormat)
                    End If
                End If
                If alanx.Tipi = "Para2" Then
                    If Val(alanx.Alan) = 0 Then
                        alanx.Alan = alanx.Evrak_Sifir
                    Else
                        alanx.Alan = Format(Val(alanx.Alan), "###,###0.00")
                    End If
                End If
                If alanx.Tipi = "Para3" Then
                    If Val(alanx.Alan) = 0 Then
                        alanx.Alan = alanx.Evrak_Sifir
                    Else
                        alanx.Alan = Format(Val(alanx.Alan), "###,###0.000")
                    End If
                End If
                If alanx.Tipi = "Para4" Then
                    If Val(alanx.Alan) = 0 Then
                        alanx.Alan = alanx.Evrak_Sifir
                    Else
                        alanx.Alan = Format(Val(alanx.Alan), "###,###0.0000")
                    End If
                End If
                If alanx.Tipi = "Para5" Then
                    If Val(alanx.Alan) = 0 Then
                        alanx.Alan = alanx.Evrak_Sifir
                    Else
                        alanx.Alan = Format(Val(alanx.Alan), "###,###0.00000")
                    End If
                End If
                If alanx.Tipi = "Yazıyla" Then alanx.Alan = SOKU(alanx.Alan, Dov_Adi, Dov_Krs)
                If alanx.Tipi = "YazıylaEN" Then
                    Dim SK As New genel.Eng_SOKU
                    SK.Dov_Adi = Dov_Adi : SK.Dov_Krs = Dov_Krs
                    alanx.Alan = SK.SOKU2(alanx.Alan)
                End If
                If alanx.Tipi = "Saat" Then alanx.Alan = TTAR.SAAT()
                If alanx.Tipi = "Tarih" Then alanx.Alan = TTAR.TARIH()
                If alanx.Tipi = "SayfaNo" Then alanx.Alan = Str(Basilan_Sayfa_Nosu)
            Catch ex As Exception
                If alanx.Tipi = "Yazıyla" Then alanx.Alan = SOKU(alanx.Alan, Dov_Adi, Dov_Krs)
                If alanx.Tipi = "YazıylaEN" Then
                    Dim SK As New genel.Eng_SOKU
                    SK.Dov_Adi = Dov_Adi : SK.Dov_Krs = Dov_Krs
                    alanx.Alan = SK.SOKU2(alanx.Alan)
                End If
                If alanx.Tipi = "Saat" Then alanx.Alan = TTAR.SAAT()
                If alanx.Tipi = "Tarih" Then alanx.Alan = TTAR.TARIH()
                If alanx.Tipi = "SayfaNo" Then alanx.Alan = Str(Basilan_Sayfa_Nosu)
            End Try
            '--------------------------------------------------------------------
            If alanx.Satir <> Last_Line Then
                CL = CL + 1
                SATIR_YAZ(1, KAD, bilgi)
                For K = 1 To (alanx.Satir - Last_Line - 1)
                    CL = CL + 1
                    SATIR_YAZ(1, "", bilgi)
                Next
                Last_Line = alanx.Satir
                Last_Column = 0
                KAD = ""
            End If
            '-----------------------------------------------
            SPC = ""
            If Last_Column > 0 Then
                If (alanx.Sutun - Last_Column - Max_Lenght) > 0 Then
                    SPC = New String(" ", (alanx.Sutun - Last_Column - Max_Lenght))
                End If
            Else
                If (alanx.Sutun - Last_Column) > 0 Then
                    SPC = New String(" ", (alanx.Sutun - 1))
                End If
            End If
            KAD = KAD & SPC & Yasla(alanx.Alan, alanx.Uzunluk, alanx.Yon)
            Last_Column = alanx.Sutun
            Max_Lenght = alanx.Uzunluk
        Next
        ' After this, CL marks the last E line, and YAZDIR_b pads from there to the page length.
        CL = CL + 1
        SATIR_YAZ(1, KAD, bilgi)
    End Sub
    '-------------------------------------------------------------
    Public Sub YAZDIR(ByVal tur As Long, ByVal id As Long, ByVal cikti As String)
        ' Prints document id of type tur to a text file and starts the program named by cikti with
        ' it. Each empty lookup before the file is opened shows a warning through SORU and returns
        ' without output.
        Dim S As String = ""
        Dim SQY As String = ""
        Dim J, I As Integer

        Dim D1 As New DataTable
        Dim tbasligi As New DataTable
        Dim Bol_C As New DataTable
        Dim DM As New DataTable
        Dim KID As Long = 0
        '---------------------------------------------------------------------
        S = ""
        ' Layouts are found by document type. With none, the user is told where to define one;
        ' with several, the user picks one in FIS_DIZAYN.
        S = "SELECT a_kid, a_tur, a_sql, a_aciklama, a_ondeger, a_yazdosya"
        S = S + " FROM " & KUL.tfrm & "fisdizmas"
        S = S + " WHERE(a_tur = " & tur & ")"
        DM = SQL_TABLO(S, "T", False, False, False)
        If DM.Rows.Count = 0 Then
            SORU("Uyarı", Sozlukde_Bul("Evrak dizayn kaydı bulunamadı", L_LISAN) & vbCrLf & Sozlukde_Bul("[Ayarlar] menüsünden [Matbu Form Tanımları]'na bakınız. ", L_LISAN), "T")
            Exit Sub
        End If
        If DM.Rows.Count > 1 Then
            Dim FRM4 As New FIS_DIZAYN
            FRM4.TUR = tur
            FRM4.ShowDialog()
            ' A Tag of "0" from the dialog ends the print. Otherwise the selected grid row's a_kid
            ' identifies the layout, which is read again by that key.
            If FRM4.Tag = "0" Then FRM4.Dispose() : Exit Sub
            KID = NULN(FRM4.DGV1, FRM4.DGV1.CurrentCell.RowIndex, "a_kid")
            FRM4.Dispose()
            S = ""
            S = "SELECT a_kid, a_tur, a_sql, a_aciklama, a_ondeger, a_yazdosya"
            S = S + " FROM " & KUL.tfrm & "fisdizmas"
            S = S + " WHERE(a_kid = " & KID & ")"
            DM = SQL_TABLO(S, "T", False, False, False)
            ' A request for ekran.bat (any case) is kept as is. Any other output program is
            ' replaced by the layout's own a_yazdosya when VAR_MI accepts that value.
            If LCase(cikti) <> "ekran.bat" Then
                If VAR_MI(NULA(DM, 0, "a_yazdosya")) = True Then
                    cikti = NULA(DM, 0, "a_yazdosya")
                End If
            End If
            ' The stored query text is converted with Hexd2String before SQL_DATA fills its
            ' placeholders.
            SQY = Hexd2String(NULA(DM, 0, "a_sql"))
            KID = NULN(DM, 0, "a_kid")
        Else
            If LCase(cikti) <> "ekran.bat" Then
                If VAR_MI(NULA(DM, 0, "a_yazdosya")) = True Then
                    cikti = NULA(DM, 0, "a_yazdosya")
                End If
            End If
            SQY = Hexd2String(NULA(DM, 0, "a_sql"))
            KID = NULN(DM, 0, "a_kid")
        End If

        If Trim(SQY) = "" Then SORU("Uyarı", "Evrağa ait SQL kaynağı dosyası belirtilmemiş.", "T") : Exit Sub

        S = SQL_DATA(SQY, tur, id)
        If S = "" Then SORU("Uyarı", "Evrağa ait SQL kaynağı boş.", "T") : Exit Sub

        ' DT is the data source for all sections; with no rows there is nothing to print.
        DT = SQL_TABLO(S, "e_yaz", False, False, False)
        If DT.Rows.Count <= 0 Then
            SORU("Uyarı", "Yazdırılacak bilgi bulunamadı", "T")
            DT.Dispose()
            Exit Sub
        End If

        S = ""
        ' D1 holds every layout row of the design, but only its first row is used, for the
        ' document-wide settings read into AX below. Because of the ORDER BY, that row belongs to
        ' the alphabetically lowest section.
        S = "SELECT a_kid, a_id, a_bolum, a_satir, a_sutun, a_uzunluk, a_yasla, a_tip, a_alan, a_eboy, a_egen, a_efont, a_sifir, a_kurus, a_ssonu"
        S = S + " FROM " & KUL.tfrm & "fisdizdet"
        S = S + " WHERE (a_kid = " & KID & ") AND (a_id = " & tur & ")"
        S = S + " ORDER BY a_id, a_bolum, a_satir, a_sutun, a_uzunluk"
        D1 = SQL_TABLO(S, "e_yaz", False, False, False)
        If D1.Rows.Count <= 0 Then
            SORU("Uyarı", Sozlukde_Bul("Evrak dizayn kaydı bulunamadı", L_LISAN) & vbCrLf & Sozlukde_Bul("[Ayarlar] menüsünden [Matbu Form Tanımları]'na bakınız. ", L_LISAN), "T")
            Try
                D1.Dispose()
            Catch ex As Exception
            End Try
            Exit Sub
        End If


        ' The names of numeric D and E fields (Sayı or any Para type), made unique by GROUP BY,
        ' become the totals tracked by A_TOP. Body fields with the same a_alan text are summed
        ' into them.
        S = "" : S = "SELECT a_alan"
        S = S + " FROM " & KUL.tfrm & "fisdizdet"
        S = S + " WHERE (a_bolum = N'E' OR"
        S = S + " a_bolum = N'D') AND (a_tip = N'Sayı' OR"
        S = S + " a_tip LIKE 'Para%') AND (a_id = " & tur & ") AND (a_kid = " & KID & ")"
        S = S + " GROUP BY a_alan"

        Bol_C = SQL_TABLO(S, "T", False, False, False)

        ' Slots are filled from index 0. More than Mik + 1 (51) names would index past ATop and
        ' throw here, before the Try below. Slots beyond the registered count keep whatever an
        ' earlier print on this instance left in them.
        For J = 0 To Bol_C.Rows.Count - 1
            A_TOP.ATop(J).Adi = NULA(Bol_C, J, "a_alan")
            A_TOP.ATop(J).Top = 0
        Next

        AX.clear()
        AX.Evrak_Boy = Val(Trim(D1.Rows(0).Item("a_eboy").ToString))
        AX.Evrak_En = Val(Trim(D1.Rows(0).Item("a_egen").ToString))
        AX.Evrak_Font = Val(Trim(D1.Rows(0).Item("a_efont").ToString))
        AX.Evrak_Sifir = Trim(D1.Rows(0).Item("a_sifir").ToString)
        AX.Evrak_Kurus = Val(Trim(D1.Rows(0).Item("a_kurus").ToString))
        AX.Evrak_KFormat = ("###,###0.00")
        ' A missing or unreadable a_ssonu becomes 0, which turns page breaking off in YAZDIR_b.
        Try
            AX.Evrak_Ssonu = Val(Trim(D1.Rows(0).Item("a_ssonu").ToString))
        Catch ex As Exception
            AX.Evrak_Ssonu = 0
        End Try

        ' a_kurus picks the decimals for Para fields: -1 gives none, 0 and 2 give two, and 1 to 5
        ' give that many. Any other value keeps the two-decimal default set above.
        If AX.Evrak_Kurus = -1 Then AX.Evrak_KFormat = "###,###"
        If AX.Evrak_Kurus = 0 Then AX.Evrak_KFormat = "###,###0.00"
        If AX.Evrak_Kurus = 1 Then AX.Evrak_KFormat = "###,###0.0"
        If AX.Evrak_Kurus = 2 Then AX.Evrak_KFormat = "###,###0.00"
        If AX.Evrak_Kurus = 3 Then AX.Evrak_KFormat = "###,###0.000"
        If AX.Evrak_Kurus = 4 Then AX.Evrak_KFormat = "###,###0.0000"
        If AX.Evrak_Kurus = 5 Then AX.Evrak_KFormat = "###,###0.00000"

        ' Any exception from here on ends printing with a message, after closing file number 1.
        Try
            ' Output goes to KUL.KOD-tur-id.txt in the current directory through file number 1,
            ' the number every SATIR_YAZ call here passes. OpenMode.Output replaces an existing
            ' file of that name.
            FileOpen(1, KUL.KOD & "-" & tur & "-" & id & ".txt", OpenMode.Output, OpenAccess.Write)
            ' The font and ESC codes are written before CL is zeroed, so they are not counted as
            ' form lines.
            If AX.Evrak_Font <> 0 Then SATIR_YAZ(1, Chr(AX.Evrak_Font), False)
            If KUL.PRM_prnbas <> "" Then SATIR_YAZ(1, Chr(27) & Chr(Val(KUL.PRM_prnbas)), False)
            CL = 0

            S = ""
            S = "SELECT a_kid, a_id, a_bolum, a_satir"
            S = S + " FROM " & KUL.tfrm & "fisdizdet"
            S = S + " WHERE (a_kid = " & KID & ") AND (a_id = " & tur & ") AND (a_bolum = N'C')"
            S = S + " ORDER BY a_satir"
            tbasligi = SQL_TABLO(S, "T", False, False, False)
            ' ilk_c is the first line of section C, the threshold YAZDIR_b uses for page breaks.
            ilk_c = NULN(tbasligi, 0, "a_satir")

            ' Header, then body with its page breaks, then footer, each continuing from the shared
            ' CL.
            YAZDIR_ac(KID, "A", tur, id)
            YAZDIR_b(KID, tur, id)
            YAZDIR_ac(KID, "C", tur, id)

            ' Blank lines fill the rest of the form, e.g. Evrak_Boy 66 and CL 50 add 16 lines.
            ' When CL already reaches the length, nothing is added.
            If AX.Evrak_Boy > CL Then
                I = CInt(CL)
                For J = 1 To (AX.Evrak_Boy - I)
                    CL = CL + 1
                    SATIR_YAZ(1, "", bilgi)
                Next
            End If
            If KUL.PRM_prnson = XL_Evet Then SATIR_YAZ(1, Chr(12), False)
            ' The file is closed before Shell, so the external program gets a complete file. The
            ' program receives the file name as its argument, runs hidden and is not waited for.
            FileClose(1)
            Shell(cikti & " " & KUL.KOD & "-" & tur & "-" & id & ".txt", AppWinStyle.Hide)

        Catch ex As Exception
            FileClose(1)
            SORU("Uyarı", ex.Message, "T")

        End Try

    End Sub
    '-------------------------------------------------------------
    Private Function SQL_DATA2(ByVal SQL As String, ByVal tur As String, ByVal id As Long) As String
        Dim S As String = ""
        Dim B As String = ""

        If SQL = "" Then Return ""

        S = SQL
        S = S.Replace("tbl_001_01_", KUL.tper)
        S = S.Replace("tbl_001_", KUL.tfrm)
        ' Same substitution as SQL_DATA, except the type placeholder takes the caller's string,
        ' trimmed, in place of a formatted number.
        S = S.Replace("<#01fisturu#>", Trim(tur))
        S = S.Replace("<#02fisnosu#>", Trim(Str(id)))
        S = S.Replace("<#03user#>", KUL.KOD)

        Return S

    End Function
    '-------------------------------------------------------------
    Public Sub YAZDIRCEKSEN(ByVal turx As String, ByVal id As Long, ByVal cikti As String)
        Dim S As String = ""
        Dim SQY As String = ""
        Dim J, I As Integer

        Dim D1 As New DataTable
        Dim tbasligi As New DataTable
        Dim Bol_C As New DataTable
        Dim DM As New DataTable
        Dim KID As Long = 0
        '---------------------------------------------------------------------
        S = ""
        ' Follows YAZDIR step by step, but the layout type is fixed at 76 for the layout lookup,
        ' layout rows, totals and file name, while turx only fills the query's type placeholder.
        S = "SELECT a_kid, a_tur, a_sql, a_aciklama, a_ondeger, a_yazdosya"
        S = S + " FROM " & KUL.tfrm & "fisdizmas"
        S = S + " WHERE(a_tur = " & 76 & ")"
        DM = SQL_TABLO(S, "T", False, False, False)
        If DM.Rows.Count = 0 Then
            SORU("Uyarı", Sozlukde_Bul("Evrak dizayn kaydı bulunamadı", L_LISAN) & vbCrLf & Sozlukde_Bul("[Ayarlar] menüsünden [Matbu Form Tanımları]'na bakınız. ", L_LISAN), "T")
            Exit Sub
        End If
        If DM.Rows.Count > 1 Then
            Dim FRM4 As New FIS_DIZAYN
            FRM4.TUR = 76
            FRM4.ShowDialog()
            If FRM4.Tag = "0" Then FRM4.Dispose() : Exit Sub
            KID = NULN(FRM4.DGV1, FRM4.DGV1.CurrentCell.RowIndex, "a_kid")
            FRM4.Dispose()
            S = ""
            S = "SELECT a_kid, a_tur, a_sql, a_aciklama, a_ondeger, a_yazdosya"
            S = S + " FROM " & KUL.tfrm & "fisdizmas"
            S = S + " WHERE(a_kid = " & KID & ")"
            DM = SQL_TABLO(S, "T", False, False, False)
            If LCase(cikti) <> "ekran.bat" Then
                If VAR_MI(NULA(DM, 0, "a_yazdosya")) = True Then
                    cikti = NULA(DM, 0, "a_yazdosya")
                End If
            End If
            SQY = Hexd2String(NULA(DM, 0, "a_sql"))
            KID = NULN(DM, 0, "a_kid")
        Else
            If LCase(cikti) <> "ekran.bat" Then
                If VAR_MI(NULA(DM, 0, "a_yazdosya")) = True Then
                    cikti = NULA(DM, 0, "a_yazdosya")
                End If
            End If
            SQY = Hexd2String(NULA(DM, 0, "a_sql"))
            KID = NULN(DM, 0, "a_kid")
        End If

        If Trim(SQY) = "" Then SORU("Uyarı", "Evrağa ait SQL kaynağı dosyası belirtilmemiş.", "T") : Exit Sub

        ' turx reaches the query only through SQL_DATA2, so it need not be numeric.
        S = SQL_DATA2(SQY, turx, id)
        If S = "" Then SORU("Uyarı", "Evrağa ait SQL kaynağı boş.", "T") : Exit Sub

        DT = SQL_TABLO(S, "e_yaz", False, False, False)
        If DT.Rows.Count <= 0 Then
            SORU("Uyarı", "Yazdırılacak bilgi bulunamadı", "T")
            DT.Dispose()
            Exit Sub
        End If

        S = ""
        S = "SELECT a_kid, a_id, a_bolum, a_satir, a_sutun, a_uzunluk, a_yasla, a_tip, a_alan, a_eboy, a_egen, a_efont, a_sifir, a_kurus, a_ssonu"
        S = S + " FROM " & KUL.tfrm & "fisdizdet"
        S = S + " WHERE (a_kid = " & KID & ") AND (a_id = " & 76 & ")"
        S = S + " ORDER BY a_id, a_bolum, a_satir, a_sutun, a_uzunluk"
        D1 = SQL_TABLO(S, "e_yaz", False, False, False)
        If D1.Rows.Count <= 0 Then
            SORU("Uyarı", Sozlukde_Bul("Evrak dizayn kaydı bulunamadı", L_LISAN) & vbCrLf & Sozlukde_Bul("[Ayarlar] menüsünden [Matbu Form Tanımları]'na bakınız. ", L_LISAN), "T")
            D1.Dispose()
            Exit Sub
        End If

        S = "" : S = "SELECT a_alan"
        S = S + " FROM " & KUL.tfrm & "fisdizdet"
        S = S + " WHERE (a_bolum = N'E' OR"
        S = S + " a_bolum = N'D') AND (a_tip = N'Sayı' OR"
        S = S + " a_tip LIKE 'Para%') AND (a_id = " & 76 & ") AND (a_kid = " & KID & ")"
        S = S + " GROUP BY a_alan"

        Bol_C = SQL_TABLO(S, "T", False, False, False)

        ' Registers the total names exactly as YAZDIR does, under the same slot limit.
        For J = 0 To Bol_C.Rows.Count - 1
            A_TOP.ATop(J).Adi = NULA(Bol_C, J, "a_alan")
            A_TOP.ATop(J).Top = 0
        Next

        AX.clear()
        AX.Evrak_Boy = Val(Trim(D1.Rows(0).Item("a_eboy").ToString))
        AX.Evrak_En = Val(Trim(D1.Rows(0).Item("a_egen").ToString))
        AX.Evrak_Font = Val(Trim(D1.Rows(0).Item("a_efont").ToString))
        AX.Evrak_Sifir = Trim(D1.Rows(0).Item("a_sifir").ToString)
        AX.Evrak_Kurus = Val(Trim(D1.Rows(0).Item("a_kurus").ToString))
        AX.Evrak_KFormat = ("###,###0.00")
        Try
            AX.Evrak_Ssonu = Val(Trim(D1.Rows(0).Item("a_ssonu").ToString))
        Catch ex As Exception
            AX.Evrak_Ssonu = 0
        End Try

        If AX.Evrak_Kurus = -1 Then AX.Evrak_KFormat = "###,###"
        If AX.Evrak_Kurus = 0 Then AX.Evrak_KFormat = "###,###0.00"
        If AX.Evrak_Kurus = 1 Then AX.Evrak_KFormat = "###,###0.0"
        If AX.Evrak_Kurus = 2 Then AX.Evrak_KFormat = "###,###0.00"
        If AX.Evrak_Kurus = 3 Then AX.Evrak_KFormat = "###,###0.000"
        If AX.Evrak_Kurus = 4 Then AX.Evrak_KFormat = "###,###0.0000"
        If AX.Evrak_Kurus = 5 Then AX.Evrak_KFormat = "###,###0.00000"

        Try
            ' The file name uses 76, not the caller's type, so it matches the name passed to Shell
            ' below.
            FileOpen(1, KUL.KOD & "-" & 76 & "-" & id & ".txt", OpenMode.Output, OpenAccess.Write)
            If AX.Evrak_Font <> 0 Then SATIR_YAZ(1, Chr(AX.Evrak_Font), False)
            If KUL.PRM_prnbas <> "" Then SATIR_YAZ(1, Chr(27) & Chr(Val(KUL.PRM_prnbas)), False)
            CL = 0

            S = ""
            S = "SELECT a_kid, a_id, a_bolum, a_satir"
            S = S + " FROM " & KUL.tfrm & "fisdizdet"
            S = S + " WHERE (a_kid = " & KID & ") AND (a_id = " & 76 & ") AND (a_bolum = N'C')"
            S = S + " ORDER BY a_satir"
            tbasligi = SQL_TABLO(S, "T", False, False, False)
            ilk_c = NULN(tbasligi, 0, "a_satir")

            YAZDIR_ac(KID, "A", 76, id)
            YAZDIR_b(KID, 76, id)
            YAZDIR_ac(KID, "C", 76, id)

            If AX.Evrak_Boy > CL Then
                I = CInt(CL)
                For J = 1 To (AX.Evrak_Boy - I)
                    CL = CL + 1
                    SATIR_YAZ(1, "", bilgi)
                Next
            End If
            If KUL.PRM_prnson = XL_Evet Then SATIR_YAZ(1, Chr(12), False)
            FileClose(1)

            ' Unlike YAZDIR, the output program is checked with Dir. When no file matches cikti,
            ' yaz.bat is started instead with the same file name.
            If Dir(cikti) <> "" Then
                Shell(cikti & " " & KUL.KOD & "-" & 76 & "-" & id & ".txt", AppWinStyle.Hide)
            Else
                Shell("yaz.bat" & " " & KUL.KOD & "-" & 76 & "-" & id & ".txt", AppWinStyle.Hide)
            End If

        Catch ex As Exception
            FileClose(1)
            SORU("Uyarı", ex.Message, "T")

        End Try

    End Sub
    '-------------------------------------------------------------

    '------------------------------------------------------------
    Public Class Genel_Toplam
        ''' <summary>
        ''' One named total. An empty Adi marks a free slot.
        ''' </summary>
        Public Structure Yapi
            Public Adi As String
            Public Top As Double
        End Structure
        ''' <summary>
        ''' ATop(Mik) declares indexes 0 to Mik, so there are Mik + 1 = 51 slots.
        ''' </summary>
        Public Const Mik As Integer = 50
        Public ATop(Mik) As Yapi

        ''' <summary>
        ''' Every slot starts with an empty name, which Adet and Bul treat as unused.
        ''' </summary>
        Public Sub New()
            Dim j As Long = 0
            For j = 0 To Mik
                ATop(j).Adi = ""
                ATop(j).Top = 0
            Next
        End Sub
        ''' <summary>
        ''' Counts slots with a non-empty name anywhere in the array, not just a leading run.
        ''' </summary>
        Public Function Adet() As Integer
            Dim j As Long = 0, K As Long = 0
            For j = 0 To Mik
                If ATop(j).Adi <> "" Then K = K + 1
            Next
            Return K
        End Function
        ''' <summary>
        ''' A linear search returns the first slot whose name equals S, or -1. An empty S matches
        ''' the first unused slot.
        ''' </summary>
        Public Function Bul(ByVal S As String) As Integer
            Dim j As Long = 0
            For j = 0 To Mik
                If ATop(j).Adi = S Then Return CInt(j)
            Next
            Return -1
        End Function
        ''' <summary>
        ''' Adds Deger to the named total and returns True. An unknown name changes nothing and
        ''' returns False, which YAZDIR_b ignores.
        ''' </summary>
        Public Function ToplamaEkle(ByVal S As String, ByVal Deger As Double) As Boolean
            Dim J As Long = 0
            J = Bul(S)
            If J >= 0 Then
                ToplamaEkle = True
                ATop(J).Top = ATop(J).Top + Deger
            Else
                ToplamaEkle = False
            End If
        End Function
        Public Function Deger(ByVal S As String) As String
            Dim J As Long = 0
            J = Bul(S)
            If J >= 0 Then
                ' The total is turned into text by Str and trimmed of its leading space, e.g.
                ' 1234.5 gives "1234.5" with a period regardless of culture.
                Deger = Trim(Str(ATop(J).Top))
            Else
                Return ATop(J).Adi
            End If
        End Function
    End Class
    '------------------------------------------------------------
    Public Class alan
        ''' <summary>
        ''' Bolum through Alan mirror one fisdizdet row: section, line, column, width, alignment,
        ''' type and field name. Alan is overwritten with the rendered value during printing.
        ''' </summary>
        Public Bolum As String
        Public Satir As Long
        Public Sutun As Long
        Public Uzunluk As Long
        Public Yon As String
        Public Tipi As String
        Public Alan As String
        ''' <summary>
        ''' The section printers copy these per layout row and use Evrak_Sifir as the zero text,
        ''' while width, page length and number format are read from AX.
        ''' </summary>
        Public Evrak_En As Long
        Public Evrak_Boy As Long
        Public Evrak_Font As Long
        Public Evrak_Sifir As String
        Public Evrak_Kurus As Long
        Public Evrak_KFormat As String
        Public Evrak_Ssonu As Long

        ''' <summary>
        ''' After clear, a row starts with zero text "0", two decimals and zero width and position
        ''' until the section printer reads the layout columns.
        ''' </summary>
        Public Sub clear()
            Bolum = ""
            Satir = 0
            Sutun = 0
            Uzunluk = 0
            Yon = ""
            Tipi = ""
            Alan = ""
            Evrak_En = 0
            Evrak_Boy = 0
            Evrak_Font = 0
            Evrak_Sifir = "0"
            Evrak_Kurus = 2
            Evrak_KFormat = "###,###0.00"
        End Sub
    End Class
    '------------------------------------------------------------
End Class
