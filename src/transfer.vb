' Copies records from one company's tables into another's. It reads rows with SQL_TABLO and turns
' each column into a triple of name, type name and text value. It then rebuilds those values as
' SQL literals for INSERT or UPDATE statements, which SQL_KOS runs. Tip_Don does the literal
' conversion for every copier, while Temizle and Index_Bul reset and search the triple arrays that
' each copier fills per row. Yedek_Kayit_Guncelle updates an existing target record,
' EK_NOT_KOPYALA and SERI_LOT_KOPYALA insert note and lot rows under a new id, and Ambar_stok
' seeds per-warehouse stock rows.
Imports eyaz.eyazdll4
Imports Bilgi_D = GALBEREX.transfer.Bilgi_Deger

Partial Public Class transfer
    ''' <summary>
    ''' Source connection passed to SQL_TABLO by the note and lot copiers; XHB_SQL below is the
    ''' target that their inserts run against through SQL_KOS.
    ''' </summary>
    Public Shared XKB_SQL As String = ""
    Public Shared XHB_SQL As String = ""

    ''' <summary>
    ''' Turns a text value into an SQL literal chosen by the .NET type name taken from
    ''' DataColumn.DataType.Name. For the numeric, Boolean and String cases an empty input becomes
    ''' NULL; e.g. ("", "Int32") gives "NULL" and ("True", "Boolean") gives "1". Integer and Single
    ''' values are emitted unchanged, so their text must already read as an SQL number.
    ''' </summary>
    Shared Function Tip_Don(Veri As String, Tip As String) As String
        Tip_Don = ""
        Select Case Tip
            Case "Boolean"
                If Veri = "" Then Veri = "NULL"
                ' Any text other than "True" or "False", including the NULL set just above, passes
                ' through as it is.
                If Veri = "True" Then
                    Tip_Don = 1
                ElseIf Veri = "False" Then
                    Tip_Don = 0
                Else
                    Tip_Don = Veri
                End If

            Case "Byte"
                If Veri = "" Then Veri = "NULL"
                Tip_Don = Veri

            Case "Int16"
                If Veri = "" Then Veri = "NULL"
                Tip_Don = Veri

            Case "Int32"
                If Veri = "" Then Veri = "NULL"
                Tip_Don = Veri

            Case "Int64"
                If Veri = "" Then Veri = "NULL"
                Tip_Don = Veri

            Case "Single"
                If Veri = "" Then Veri = "NULL"
                Tip_Don = Veri

            Case "Decimal"
                If Veri = "" Then Veri = "NULL"
                ' Decimal and Double values also go through V_SIL before use; the integer and
                ' Single cases do not.
                Tip_Don = V_SIL(Veri)

            Case "Double"
                If Veri = "" Then Veri = "NULL"
                Tip_Don = V_SIL(Veri)

            Case "String"
                ' Quotes are doubled so a value like O'Neil becomes 'O''Neil' and stays one
                ' literal; the empty case has already set NULL, so the next line leaves it alone.
                If Veri = "" Then Veri = "NULL" : Tip_Don = "NULL"
                If Veri <> "NULL" Then Tip_Don = "'" & Replace(Veri, "'", "''") & "'"

            Case "DateTime"
                ' An empty date never becomes NULL; 01.01.1900 is used instead, converted by TR2UK
                ' and quoted like any other date.
                If Veri <> "" Then Tip_Don = "'" & TTAR.TR2UK(Veri) & "'" Else Tip_Don = "'" & TTAR.TR2UK("01.01.1900") & "'"

            ' Binary column values are dropped and NULL is written; the Object and Guid cases
            ' below write 0 instead.
            Case "Byte[]"
                Veri = "NULL"
                Tip_Don = Veri

            Case "Object"
                Veri = "0"
                Tip_Don = Veri

            Case "Guid"
                Veri = "0"
                Tip_Don = Veri

            ' An unknown type name yields an empty string, which leaves an empty slot in the
            ' VALUES or SET list built by the callers.
            Case Else
                Veri = ""
                Tip_Don = Veri
        End Select
    End Function

    ''' <summary>
    ''' Resets the name, type and value of every element from index 0 to UBound, so an array reused
    ''' across rows carries nothing over from the previous row.
    ''' </summary>
    Shared Sub Temizle(ByRef Saha() As Bilgi_Deger)
        Dim i As Long = 0
        Dim Y As Long = 0
        Y = UBound(Saha)

        For i = 0 To Y
            Saha(i).S_1Adi = ""
            Saha(i).S_2Tip = ""
            Saha(i).S_3Veri = ""
        Next
    End Sub

    ''' <summary>
    ''' Linear search returning the index of the first element whose name equals Alan_Adi. A name
    ''' that is absent also yields 0, so a caller writing through the result then changes the first
    ''' element.
    ''' </summary>
    Shared Function Index_Bul(ByRef Saha() As Bilgi_Deger, ByVal Alan_Adi As String) As Long
        Dim i As Long = 0
        Dim Y As Long = 0
        Y = UBound(Saha)
        Index_Bul = 0
        For i = 0 To Y
            If Saha(i).S_1Adi = Alan_Adi Then
                Index_Bul = i
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' For every row of the stock table, inserts one stokdeg row tying that item to warehouse
    ''' AMBAR. Each row gets minimum 0, maximum 1, zero in, out and remaining, level 'A' and bloke
    ''' 0. The current user and the current date and time fill both the creator and the modifier
    ''' fields.
    ''' </summary>
    Private Shared Sub Ambar_stok(AMBAR As Double)
        Dim DT As New DataTable
        Dim i As Long = 0
        Dim SQL As String = ""
        Dim ID As Long

        SQL = ""
        SQL = "SELECT a_id, a_kod, a_adi"
        SQL += " FROM " & KUL.tfrm & "stok "

        DT = SQL_TABLO(SQL, "T")

        For i = 0 To DT.Rows.Count - 1
            ID = NULN(DT, i, "a_id")

            SQL = "INSERT INTO " & KUL.tfrm & "stokdeg"
            SQL += " (a_ambid, a_id, a_minstok, a_maxstok, a_giren, a_cikan, a_kalan, a_onem, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke)"
            SQL += " VALUES ("

            SQL += " " & AMBAR & ", "
            SQL += " " & ID & ", "
            SQL += " 0, "
            SQL += " 1, "
            SQL += " 0, "
            SQL += " 0, "
            SQL += " 0, "
            SQL += " 'A', "
            SQL += " " & KUL.KOD & ", "
            SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString.ToString) & "', "
            SQL += " N'" & Date.Now.ToShortTimeString & "', "
            SQL += " " & KUL.KOD & ", "
            SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString.ToString) & "', "
            SQL += " N'" & Date.Now.ToShortTimeString & "', "
            SQL += " 0)"

            SQL_KOS(SQL)
        Next

    End Sub


    ''' <summary>
    ''' Overwrites target record Y_ID with the columns of source record K_ID in table GTablo. The
    ''' column list is read from the target table, so only columns present there are selected from
    ''' the source. Returns False when that list is empty; otherwise it returns the result of the
    ''' last UPDATE, and it stays False when no source row matches.
    ''' </summary>
    Shared Function Yedek_Kayit_Guncelle(ByVal GTablo As String, ByVal K_ID As Long, ByVal Y_ID As Long) As Boolean
        Dim SQL As String = ""
        Dim YERI_Alan_Adlari As String = ""
        Dim Veri As String = ""
        Dim SAHA As String = ""

        Dim DT_VERI As New DataTable

        Dim i As Long = 0
        Dim Y As Integer = 0

        YERI_Alan_Adlari = Alan_Adlari(KUL.Y_SQL, KUL.yfrm & GTablo)
        If YERI_Alan_Adlari = "" Then Return False


        SQL = ""
        SQL = "SELECT "
        SQL += " " & YERI_Alan_Adlari
        SQL += " FROM " & KUL.tfrm & GTablo
        SQL += " WHERE a_id=" & K_ID

        ' The source row is read through B_SQL, while the account lookups in the target and the
        ' UPDATE use KUL.Y_SQL.
        DT_VERI = SQL_TABLO(B_SQL, SQL, "VERI", False)

        For i = 0 To DT_VERI.Rows.Count - 1
            Dim SAHALAR(DT_VERI.Columns.Count - 1) As Bilgi_D

            Temizle(SAHALAR)

            For Y = 0 To DT_VERI.Columns.Count - 1
                SAHALAR(Y).S_1Adi = DT_VERI.Columns(Y).ColumnName
                SAHALAR(Y).S_2Tip = DT_VERI.Columns(Y).DataType.Name
                SAHALAR(Y).S_3Veri = NULA(DT_VERI, i, DT_VERI.Columns(Y).ColumnName)
            Next

            Veri = ""
            YERI_Alan_Adlari = ""
            SAHA = ""

            For Y = 0 To DT_VERI.Columns.Count - 1
                YERI_Alan_Adlari = SAHALAR(Y).S_1Adi

                ' The id itself is never written; the WHERE clause addresses Y_ID instead.
                If YERI_Alan_Adlari = "a_id" Then Continue For

                ' With parameter 101 at 0, the target keeps its balances, account links and
                ' movement sums. Any other value still protects the balances, but lets account
                ' links and movement sums be copied.
                If Val(Parametre(-1, "101")) = 0 Then
                    Select Case YERI_Alan_Adlari
                        Case "a_abakiye", "a_bbakiye", "a_bakiye", "a_bakiyetur", "a_dborc", "a_dalacak", "a_giren", "a_cikan", "a_kalan"
                            Continue For
                        Case "a_hpid", "a_hpidsat"
                            Continue For
                        Case "a_malim", "a_muretim_giris", "a_malim_iade", "a_mdiger_giris"
                            Continue For
                        Case "a_msatis", "a_msarf", "a_mfire", "a_msatis_iade"
                            Continue For
                        Case "a_mafiyatfarki", "a_msfiyatfarki"
                            Continue For
                    End Select
                Else
                    Select Case YERI_Alan_Adlari
                        Case "a_abakiye", "a_bbakiye", "a_bakiye", "a_bakiyetur", "a_dborc", "a_dalacak", "a_giren", "a_cikan", "a_kalan"
                            Continue For
                    End Select
                End If

                ' A nonzero parameter 107 keeps the target's own sale, purchase and list prices.
                If Val(Parametre(-1, "107")) <> 0 Then
                    Select Case YERI_Alan_Adlari
                        Case "a_sfiyat", "a_afiyat", "a_ofiyat1", "a_ofiyat2", "a_ofiyat3", "a_ofiyat4", "a_ofiyat5", "a_ofiyat6", "a_intpfiyat", "a_intvfiyat", "a_2brmfiy", "a_1brmfiy", "a_dipfiyat"
                            Continue For
                    End Select
                End If


                ' A nonzero account id is mapped by code rather than copied. The source account's
                ' a_kod is read, then the target account with the same code supplies the new id.
                ' E.g. source id 42 with code 120.01 becomes whatever id 120.01 has in the target.
                If YERI_Alan_Adlari = "a_hpid" Or YERI_Alan_Adlari = "a_hpidsat" Then
                    If Val(SAHALAR(Y).S_3Veri) <> 0 Then
                        Dim DTP As New DataTable
                        Dim DTY As New DataTable

                        SQL = ""
                        SQL = "SELECT a_kod"
                        SQL += " FROM " & KUL.tfrm & "muhpln"
                        SQL += " WHERE a_id =" & Val(SAHALAR(Y).S_3Veri)
                        DTP = SQL_TABLO(SQL, "T")

                        SQL = ""
                        SQL = "SELECT a_id"
                        SQL += " FROM " & KUL.yfrm & "muhpln"
                        SQL += " WHERE a_kod=N'" & Replace(NULA(DTP, 0, "a_kod"), "'", "''") & "'"
                        DTY = SQL_TABLO(KUL.Y_SQL, SQL, "T")

                        Veri = Tip_Don(NULA(DTY, 0, "a_id"), SAHALAR(Y).S_2Tip)

                    Else
                        Veri = Tip_Don(SAHALAR(Y).S_3Veri, SAHALAR(Y).S_2Tip)
                    End If
                Else
                    Veri = Tip_Don(SAHALAR(Y).S_3Veri, SAHALAR(Y).S_2Tip)
                End If


                ' Builds comma-joined "column=literal" pairs, e.g. a_kod='X',a_adi='Y'.
                If SAHA <> "" Then SAHA += ","
                SAHA += YERI_Alan_Adlari & "=" & Veri
            Next

            SQL = ""
            SQL = "UPDATE " & KUL.yfrm & GTablo & "  "
            SQL += " SET "
            SQL += " " & SAHA
            SQL += " WHERE a_id=" & Y_ID

            ' Runs once per source row, so only the last UPDATE decides the return value.
            Yedek_Kayit_Guncelle = SQL_KOS(KUL.Y_SQL, SQL, False)
        Next

    End Function

    ''' <summary>
    ''' Copies the first note row of type Tur for document ID from the source period table to the
    ''' target one under id YID. All other columns keep their source values, turned into literals by
    ''' Tip_Don.
    ''' </summary>
    Shared Function EK_NOT_KOPYALA(ByVal Tur As Long, ByVal ID As Long, ByVal YID As Long) As Boolean
        Dim TTablo As String = ""
        Dim YTablo As String = ""
        Dim SQL As String = ""
        Dim DT As New DataTable
        Dim Y As Integer = 0
        Dim AL As String = ""
        Dim DG As String = ""
        TTablo = KUL.tper & "nots"
        YTablo = KUL.yper & "nots"

        SQL = "Select * "
        SQL += "  From " & TTablo
        SQL += "  Where a_tur = " & Tur & " and a_id = " & ID

        DT = SQL_TABLO(XKB_SQL, SQL, "tablo")
        ' A document with no note has nothing to copy.
        If DT.Rows.Count = 0 Then
            Return True
        End If

        Dim SAHALAR(DT.Columns.Count - 1) As Bilgi_Deger
        Temizle(SAHALAR)

        For Y = 0 To DT.Columns.Count - 1
            SAHALAR(Y).S_1Adi = DT.Columns(Y).ColumnName
            SAHALAR(Y).S_2Tip = DT.Columns(Y).DataType.Name
            SAHALAR(Y).S_3Veri = NULA(DT, 0, DT.Columns(Y).ColumnName)
        Next

        ' The new id is stored as text; Tip_Don later formats it according to the column's type.
        SAHALAR(Index_Bul(SAHALAR, "a_id")).S_3Veri = YID

        AL = ""
        DG = ""
        ' Column names and literals are built in the same order so each value lands in its own
        ' column; the first column starts both lists without a leading comma.
        For Y = 0 To DT.Columns.Count - 1
            If AL = "" Then
                AL = SAHALAR(Y).S_1Adi
                DG = Tip_Don(SAHALAR(Y).S_3Veri, SAHALAR(Y).S_2Tip)
            Else
                AL += ", " & SAHALAR(Y).S_1Adi
                DG += ", " & Tip_Don(SAHALAR(Y).S_3Veri, SAHALAR(Y).S_2Tip)
            End If
        Next

        SQL = ""
        SQL = "INSERT INTO " & YTablo & " ( "
        SQL += " " & AL
        SQL += " )"
        SQL += " Values ( "
        SQL += " " & DG
        SQL += " )"


        ' The outcome of the single INSERT becomes the result.
        Return SQL_KOS(XHB_SQL, SQL)

    End Function

    ''' <summary>
    ''' Copies every lot row of type Tur for document ID, setting a_id to YID and remapping
    ''' a_stok_id through KK. KK pairs old ("sid") with new ("sidnew") stock ids, compared as text,
    ''' and a stock id with no pair is copied unchanged. E.g. a row with a_stok_id 15 and a KK row
    ''' of sid 15, sidnew 88 is written with 88.
    ''' </summary>
    Shared Function SERI_LOT_KOPYALA(ByVal Tur As Long, ByVal ID As Long, ByVal YID As Long, ByRef KK As DataTable) As Boolean
        Dim TTablo As String = ""
        Dim YTablo As String = ""
        Dim SQL As String = ""
        Dim DT As New DataTable
        Dim Y As Integer = 0
        Dim AL As String = ""
        Dim DG As String = ""
        Dim BAS As Long = 0
        Dim BAS2 As Long = 0
        Dim SID As String = ""
        Dim Sonuc As Boolean = True
        TTablo = KUL.tfrm & "stokparti"
        YTablo = KUL.yfrm & "stokparti"

        SQL = "Select * "
        SQL += "  From " & TTablo
        SQL += "  Where a_tur = " & Tur & " and a_id = " & ID

        DT = SQL_TABLO(XKB_SQL, SQL, "tablo")
        If DT.Rows.Count = 0 Then
        End If

        ' One array sized from the column count is reused for every row, cleared by Temizle at the
        ' start of each pass.
        Dim SAHALAR(DT.Columns.Count - 1) As Bilgi_Deger

        For BAS = 0 To DT.Rows.Count - 1
            Temizle(SAHALAR)

            For Y = 0 To DT.Columns.Count - 1
                SAHALAR(Y).S_1Adi = DT.Columns(Y).ColumnName
                SAHALAR(Y).S_2Tip = DT.Columns(Y).DataType.Name
                SAHALAR(Y).S_3Veri = NULA(DT, BAS, DT.Columns(Y).ColumnName)
            Next

            SAHALAR(Index_Bul(SAHALAR, "a_id")).S_3Veri = YID
            ' SID is read before a_stok_id is replaced, so the KK lookup matches on the source
            ' stock id.
            SID = SAHALAR(Index_Bul(SAHALAR, "a_stok_id")).S_3Veri
            For BAS2 = 0 To KK.Rows.Count - 1
                If NULA(KK, BAS2, "sid") = SID Then
                    SAHALAR(Index_Bul(SAHALAR, "a_stok_id")).S_3Veri = NULA(KK, BAS2, "sidnew")
                    Exit For
                End If
            Next

            AL = ""
            DG = ""
            For Y = 0 To DT.Columns.Count - 1
                If AL = "" Then
                    AL = SAHALAR(Y).S_1Adi
                    DG = Tip_Don(SAHALAR(Y).S_3Veri, SAHALAR(Y).S_2Tip)
                Else
                    AL += ", " & SAHALAR(Y).S_1Adi
                    DG += ", " & Tip_Don(SAHALAR(Y).S_3Veri, SAHALAR(Y).S_2Tip)
                End If
            Next

            SQL = ""
            SQL = "INSERT INTO " & YTablo & " ( "
            SQL += " " & AL
            SQL += " )"
            SQL += " Values ( "
            SQL += " " & DG
            SQL += " )"


            ' A failed insert does not stop the loop; later rows are still tried and the overall
            ' result becomes False.
            If Not SQL_KOS(XHB_SQL, SQL, True) Then Sonuc = False
        Next
        ' False when any insert failed; True also when there is no row to copy.
        Return Sonuc

    End Function
End Class
