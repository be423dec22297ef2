' Keeps lookup tables in step with names entered for a stock item, converts a numeric string into
' English words with currency labels, and lays out an empty column set for barcode rows. The
' ETICARET lookups read ESTOK23MRK, ESTOK24MOD, ESTOK25YAZ and ESTOK26YAYEV, so those must hold
' the names before a call. Each lookup first searches by exact name and inserts a row with the
' next free id only when none matches. Eng_SOKU builds its text bottom-up: SOKU2 splits the number
' into groups and calls GetHundreds, which calls GetTens and GetDigit. Barkod_Bas only defines
' columns and adds no rows.
Imports eyaz

Partial Module genel


    Partial Public Class ETICARET
        ''' <summary>
        ''' Resolves the brand first and then the model, because the brand id found or created here
        ''' becomes the model's a_mid. When ESTOK23MRK is empty nothing runs, even if a model name
        ''' is set.
        ''' </summary>
        Public Sub EMARKA_MODEL_KONTROL()
            Dim SQL As String = ""
            Dim DTTT As New DataTable
            Dim ESIRA As Integer = 0
            Dim ESRR As Integer = 0

            If ESTOK23MRK <> "" Then

                SQL = ""
                SQL = "SELECT a_id, a_adi"
                SQL += " FROM tbl_marka"
                ' Doubling each apostrophe keeps names such as O'Neil inside the quoted literal,
                ' and the N prefix makes it a Unicode literal. Matching is on the exact stored
                ' name, so any variation in the name is treated as a different brand.
                SQL += " WHERE (a_adi = N'" & Replace(ESTOK23MRK, "'", "''") & "')"
                DTTT = eyazdll4.SQL_TABLO_2005(eyazdll4.E_SQL, SQL, "A", False, False, False, False)
                If DTTT.Rows.Count > 0 Then
                    ' Takes the id from the first matching row; a_id is what later links models to
                    ' this brand.
                    ESIRA = eyazdll4.NULN(DTTT, 0, "a_id")
                Else

                    SQL = ""
                    SQL = "SELECT Max(a_id) AS EB"
                    SQL += " FROM tbl_marka"
                    DTTT = eyazdll4.SQL_TABLO_2005(eyazdll4.E_SQL, SQL, "A", False, False, False, False)
                    ' A new brand takes one above the current highest id. For example, with ids 1
                    ' to 7 already present, the new brand gets 8.
                    ESIRA = eyazdll4.NULN(DTTT, 0, "EB") + 1


                    SQL = ""
                    SQL = "INSERT INTO tbl_marka ( a_id, a_adi, a_sira )"
                    ' a_sira gets the same number as a_id, so a new entry sorts after all existing
                    ' ones.
                    SQL += " SELECT " & ESIRA & " AS a_id, N'" & Replace(ESTOK23MRK, "'", "''") & "' AS a_adi, " & ESIRA & " AS a_sira"
                    eyazdll4.SQL_KOS_2005(eyazdll4.E_SQL, SQL, False)


                End If

                ' Runs only inside the brand branch, so ESIRA already holds a valid brand id from
                ' either the lookup or the insert.
                If ESTOK24MOD <> "" Then
                    SQL = ""
                    SQL = "SELECT a_mid, a_id, a_adi"
                    SQL += " FROM tbl_model"
                    ' Filtering on a_mid scopes model names to one brand, so two brands can each
                    ' have a model with the same name.
                    SQL += " WHERE (a_mid = " & ESIRA & ") AND (a_adi = N'" & Replace(ESTOK24MOD, "'", "''") & "')"
                    DTTT = eyazdll4.SQL_TABLO_2005(eyazdll4.E_SQL, SQL, "A", False, False, False, False)
                    If DTTT.Rows.Count > 0 Then
                        ESRR = eyazdll4.NULN(DTTT, 0, "a_id")
                    Else

                        SQL = ""
                        SQL = "SELECT Max(a_id) AS EB"
                        SQL += " FROM tbl_model"
                        ' Model ids are numbered separately for each brand. If brand 8 has models
                        ' 1, 2 and 3, the next model gets 4, whatever ids other brands use.
                        SQL += " WHERE a_mid = " & ESIRA & ""
                        DTTT = eyazdll4.SQL_TABLO_2005(eyazdll4.E_SQL, SQL, "A", False, False, False, False)
                        ESRR = eyazdll4.NULN(DTTT, 0, "EB") + 1


                        SQL = ""
                        SQL = "INSERT INTO tbl_model ( a_mid, a_id, a_adi, a_sira )"
                        ' The new model row stores the brand id, its own per-brand id, the escaped
                        ' name, and a sort order equal to its id.
                        SQL += " SELECT " & ESIRA & " AS a_mid, " & ESRR & " AS a_id, N'" & Replace(ESTOK24MOD, "'", "''") & "' AS a_adi, " & ESRR & " AS a_sira"
                        eyazdll4.SQL_KOS_2005(eyazdll4.E_SQL, SQL, False)


                    End If
                End If
            End If

        End Sub
        ''' <summary>
        ''' Same find-or-insert pattern for the name in ESTOK25YAZ against tbl_yazar, with ids
        ''' numbered across the whole table.
        ''' </summary>
        Public Sub EYAZAR_KONTROL()
            Dim SQL As String = ""
            Dim DTTT As New DataTable
            Dim ESIRA As Integer = 0

            If ESTOK25YAZ <> "" Then
                SQL = ""
                SQL = "SELECT a_id, a_adi"
                SQL += " FROM tbl_yazar"
                SQL += " WHERE (a_adi = N'" & Replace(ESTOK25YAZ, "'", "''") & "')"
                DTTT = eyazdll4.SQL_TABLO_2005(eyazdll4.E_SQL, SQL, "A", False, False, False, False)
                If DTTT.Rows.Count > 0 Then
                    ESIRA = eyazdll4.NULN(DTTT, 0, "a_id")
                Else

                    SQL = ""
                    SQL = "SELECT Max(a_id) AS EB"
                    SQL += " FROM tbl_yazar"
                    DTTT = eyazdll4.SQL_TABLO_2005(eyazdll4.E_SQL, SQL, "A", False, False, False, False)
                    ' The new author id is the table-wide maximum plus one, and a_sira mirrors it
                    ' in the insert below.
                    ESIRA = eyazdll4.NULN(DTTT, 0, "EB") + 1

                    SQL = ""
                    SQL = "INSERT INTO tbl_yazar ( a_id, a_adi, a_sira )"
                    SQL += " SELECT " & ESIRA & " AS a_id, N'" & Replace(ESTOK25YAZ, "'", "''") & "' AS a_adi, " & ESIRA & " AS a_sira"
                    eyazdll4.SQL_KOS_2005(eyazdll4.E_SQL, SQL, False)

                End If
            End If
        End Sub
        ''' <summary>
        ''' Same find-or-insert pattern for the name in ESTOK26YAYEV against tbl_yayin.
        ''' </summary>
        Public Sub EYAYIN_KONTROL()
            Dim SQL As String = ""
            Dim DTTT As New DataTable
            Dim ESIRA As Integer = 0

            If ESTOK26YAYEV <> "" Then
                SQL = ""
                SQL = "SELECT a_id, a_adi"
                SQL += " FROM tbl_yayin"
                SQL += " WHERE (a_adi = N'" & Replace(ESTOK26YAYEV, "'", "''") & "')"
                DTTT = eyazdll4.SQL_TABLO_2005(eyazdll4.E_SQL, SQL, "A", False, False, False, False)
                If DTTT.Rows.Count > 0 Then
                    ESIRA = eyazdll4.NULN(DTTT, 0, "a_id")
                Else

                    SQL = ""
                    SQL = "SELECT Max(a_id) AS EB"
                    SQL += " FROM tbl_yayin"
                    DTTT = eyazdll4.SQL_TABLO_2005(eyazdll4.E_SQL, SQL, "A", False, False, False, False)
                    ' The new publisher id is the table-wide maximum plus one, stored in both a_id
                    ' and a_sira.
                    ESIRA = eyazdll4.NULN(DTTT, 0, "EB") + 1

                    SQL = ""
                    SQL = "INSERT INTO tbl_yayin ( a_id, a_adi, a_sira )"
                    SQL += " SELECT " & ESIRA & " AS a_id, N'" & Replace(ESTOK26YAYEV, "'", "''") & "' AS a_adi, " & ESIRA & " AS a_sira"
                    eyazdll4.SQL_KOS_2005(eyazdll4.E_SQL, SQL, False)

                End If
            End If
        End Sub

        ''' <summary>
        ''' Copies a_adi values from tbl_alanad into the captions of six checkboxes, taking rows in
        ''' the order the query returns them.
        ''' </summary>
        Public Sub alanad_Bul(CB1 As CheckBox, CB2 As CheckBox, CB3 As CheckBox, CB4 As CheckBox, CB5 As CheckBox, CB6 As CheckBox)
            Dim DTTEE As New DataTable
            Dim SQL As String = ""
            Dim Sayac As Integer = 0

            SQL = ""
            SQL = "SELECT a_id,a_adi"
            SQL += " from tbl_alanad"
            DTTEE = eyazdll4.SQL_TABLO_2005(eyazdll4.E_SQL, SQL, "A", False, False, False, False)

            If DTTEE.Rows.Count > 0 Then
                ' Each pass writes the same six checkboxes, so only the last pass's group is left.
                ' With 12 rows, passes start at 0 and 6, and the captions end up from rows 6 to
                ' 11.
                For Sayac = 0 To DTTEE.Rows.Count - 1 Step 6
                    CB1.Text = eyazdll4.NULA(DTTEE, Sayac, "a_adi")
                    CB2.Text = eyazdll4.NULA(DTTEE, Sayac + 1, "a_adi")
                    CB3.Text = eyazdll4.NULA(DTTEE, Sayac + 2, "a_adi")
                    CB4.Text = eyazdll4.NULA(DTTEE, Sayac + 3, "a_adi")
                    CB5.Text = eyazdll4.NULA(DTTEE, Sayac + 4, "a_adi")
                    CB6.Text = eyazdll4.NULA(DTTEE, Sayac + 5, "a_adi")
                Next
            End If

        End Sub

    End Class
    ''' <summary>
    ''' Spells an amount in English words, adding the currency names held in the two fields below.
    ''' </summary>
    Public Class Eng_SOKU
        ''' <summary>
        ''' Appended after the whole-number words; callers can change it to rename the main currency
        ''' unit.
        ''' </summary>
        Public Dov_Adi As String = "TL."
        ''' <summary>
        ''' Appended after the fractional words for the sub-unit.
        ''' </summary>
        Public Dov_Krs As String = "Krş."
        ''' <summary>
        ''' Only the first two digits after the decimal point are used; a single digit is padded
        ''' with a zero, so ".5" is read as 50. The part before the point is spelled in groups of
        ''' three digits. Example "1234.5": the fraction becomes "Fifty ", and the groups "234" and
        ''' "1" give "One Thousand Two Hundred Thirty Four TL. and Fifty  Krş.".
        ''' </summary>
        Public Function SOKU2(ByVal MyNumber As String) As String
            Dim Temp As String = ""
            Dim MyDoll As String = ""
            Dim MyCent As String = ""
            Dim DecimalPlace As Integer
            Dim Count As Integer
            ' Only indexes 2 to 5 are filled. Place(1) stays Nothing, which concatenates as an
            ' empty string, so the lowest group gets no scale word, and groups past trillions get
            ' none either.
            Dim Place(9) As String
            Place(2) = " Thousand "
            Place(3) = " Million "
            Place(4) = " Billion "
            Place(5) = " Trillion "
            ' Convert MyNumber to a string, trimming extra spaces.
            MyNumber = Trim(Str(MyNumber))

            ' Find decimal place.
            DecimalPlace = InStr(MyNumber, ".")

            ' If we find decimal place...
            If DecimalPlace > 0 Then
                ' Convert cents
                MyCent = GetTens(Left(Mid(MyNumber, DecimalPlace + 1) & "00", 2))

                ' Strip off cents from remainder to convert.
                MyNumber = Trim(Left(MyNumber, DecimalPlace - 1))
            End If

            ' Count tracks which three-digit group is being read, counting from the right, so it
            ' selects the scale word for that group.
            Count = 1
            Do While MyNumber <> ""
                ' Right takes the lowest remaining three digits. A shorter leftmost group such as
                ' "1" is padded with zeros inside GetHundreds.
                Temp = GetHundreds(Right(MyNumber, 3))
                ' An all-zero group spells as empty text and is skipped along with its scale word.
                ' So "1000000" gives "One Million " with no Thousand.
                If Temp <> "" Then MyDoll = Temp & Place(Count) & MyDoll
                ' Drops the three digits just spelled; the loop ends once fewer than four digits
                ' were left.
                If Len(MyNumber) > 3 Then
                    MyNumber = Left(MyNumber, Len(MyNumber) - 3)
                Else
                    MyNumber = ""
                End If
                Count = Count + 1
            Loop

            ' An empty whole part, as in ".25", produces no words and no currency name for the
            ' whole units.
            Select Case MyDoll
                Case ""
                    MyDoll = ""
                Case "One"
                    MyDoll = "One " & Dov_Adi
                Case Else
                    MyDoll = MyDoll & " " & Dov_Adi
            End Select

            ' MyCent is empty when there was no decimal point or the fraction was "00". For
            ' example, "12" ends as "Twelve TL. and No Krş.".
            Select Case MyCent
                Case ""
                    MyCent = " and No " & Dov_Krs
                Case "One"
                    MyCent = " and One " & Dov_Krs
                Case Else
                    MyCent = " and " & MyCent & " " & Dov_Krs
            End Select
            ' Whole-unit text comes first; the sub-unit text always follows and begins with "
            ' and".
            SOKU2 = MyDoll & MyCent
        End Function

        ''' <summary>
        ''' Spells a group of up to three digits. It returns an empty string for "000", which SOKU2
        ''' uses to skip that group.
        ''' </summary>
        Public Function GetHundreds(ByVal MyNumber As String) As String
            Dim Result As String = ""

            If Val(MyNumber) = 0 Then GetHundreds = 0

            ' Append leading zeros to number.
            MyNumber = Right("000" & MyNumber, 3)

            ' Do we have a hundreds place digit to convert?
            If Mid(MyNumber, 1, 1) <> "0" Then
                ' The trailing space separates "Hundred" from the tens words, or leaves a trailing
                ' space when the rest is zero.
                Result = GetDigit(Mid(MyNumber, 1, 1)) & " Hundred "
            End If

            ' Do we have a tens place digit to convert?
            If Mid(MyNumber, 2, 1) <> "0" Then
                ' A nonzero tens digit hands both last digits to GetTens so that teens are spelled
                ' as one word. For example, "015" gives "Fifteen".
                Result = Result & GetTens(Mid(MyNumber, 2))
            Else
                ' If not, then convert the ones place digit.
                Result = Result & GetDigit(Mid(MyNumber, 3))
            End If

            GetHundreds = Result
        End Function
        ''' <summary>
        ''' Spells a two-digit string: a leading 1 selects a teen word from the whole value, and any
        ''' other leading digit gives a tens word followed by the ones digit.
        ''' </summary>
        Public Function GetTens(ByVal TensText As String) As String
            Dim Result As String = "" ' Null out the temporary function value.

            ' If value between 10-19...
            If Val(Left(TensText, 1)) = 1 Then

                ' A first digit of 1 sends the whole two-digit value here, so the ones digit is
                ' not spelled separately.
                Select Case Val(TensText)
                    Case 10 : Result = "Ten"
                    Case 11 : Result = "Eleven"
                    Case 12 : Result = "Twelve"
                    Case 13 : Result = "Thirteen"
                    Case 14 : Result = "Fourteen"
                    Case 15 : Result = "Fifteen"
                    Case 16 : Result = "Sixteen"
                    Case 17 : Result = "Seventeen"
                    Case 18 : Result = "Eighteen"
                    Case 19 : Result = "Nineteen"
                    Case Else
                End Select

            Else
                ' If value between 20-99...
                Select Case Val(Left(TensText, 1))
                    ' Tens words end with a space for the ones word that follows. For example,
                    ' "40" returns "Forty " and "07" returns just "Seven".
                    Case 2 : Result = "Twenty "
                    Case 3 : Result = "Thirty "
                    Case 4 : Result = "Forty "
                    Case 5 : Result = "Fifty "
                    Case 6 : Result = "Sixty "
                    Case 7 : Result = "Seventy "
                    Case 8 : Result = "Eighty "
                    Case 9 : Result = "Ninety "
                    Case Else
                End Select

                ' Retrieve ones place.
                Result = Result & GetDigit(Right(TensText, 1))

            End If

            GetTens = Result

        End Function

        ''' <summary>
        ''' Digits 1 to 9 map to words, and "0" or any other text gives an empty string. This is why
        ''' zero digits disappear from the spelled result.
        ''' </summary>
        Public Function GetDigit(ByVal Digit As String) As String
            Select Case Val(Digit)
                Case 1 : GetDigit = "One"
                Case 2 : GetDigit = "Two"
                Case 3 : GetDigit = "Three"
                Case 4 : GetDigit = "Four"
                Case 5 : GetDigit = "Five"
                Case 6 : GetDigit = "Six"
                Case 7 : GetDigit = "Seven"
                Case 8 : GetDigit = "Eight"
                Case 9 : GetDigit = "Nine"
                Case Else : GetDigit = ""
            End Select
        End Function
    End Class

    Partial Public Class Barkod_Bas
        ''' <summary>
        ''' Empty table that defines the fields of a barcode row: integer ids, text fields, and
        ''' Double fields for prices, quantities, rates and discounts.
        ''' </summary>
        Public DT As New DataTable
        ''' <summary>
        ''' Builds the fixed schema once per instance; rows must be added by code outside this
        ''' constructor.
        ''' </summary>
        Sub New()
            Try

                DT.Columns.Clear()


            Catch ex As Exception

            End Try

            ' Column names must be unique within the table, and these Add calls sit outside the
            ' Try, so repeating a name here would throw from the constructor.
            DT.Columns.Add("a_ftur", GetType(Integer))
            DT.Columns.Add("a_fid", GetType(Integer))
            DT.Columns.Add("a_fsira", GetType(Integer))
            DT.Columns.Add("a_sira", GetType(Integer))
            DT.Columns.Add("a_deporaf", GetType(String))
            DT.Columns.Add("a_id", GetType(String))
            DT.Columns.Add("a_kod", GetType(String))
            DT.Columns.Add("a_adi", GetType(String))
            DT.Columns.Add("a_aadi", GetType(String))
            DT.Columns.Add("a_birim", GetType(String))
            DT.Columns.Add("a_tur", GetType(String))
            DT.Columns.Add("a_ekod", GetType(String))
            DT.Columns.Add("a_eadi", GetType(String))
            DT.Columns.Add("a_okod", GetType(String))
            DT.Columns.Add("a_barkod", GetType(String))
            DT.Columns.Add("a_1birim", GetType(String))
            ' Double-typed columns accept only values that convert to a number, so a row cannot
            ' store free text in price or rate fields.
            DT.Columns.Add("a_1brmcar", GetType(Double))
            DT.Columns.Add("a_2birim", GetType(String))
            DT.Columns.Add("a_2brmcar", GetType(Double))
            DT.Columns.Add("a_alkdvor", GetType(Double))
            DT.Columns.Add("a_sakdvor", GetType(Double))
            DT.Columns.Add("a_aisk", GetType(Double))
            DT.Columns.Add("a_sisk", GetType(Double))
            DT.Columns.Add("a_acik", GetType(String))
            DT.Columns.Add("a_giren", GetType(Double))
            DT.Columns.Add("a_cikan", GetType(Double))
            DT.Columns.Add("a_kalan", GetType(Double))
            DT.Columns.Add("a_afiyat", GetType(Double))
            DT.Columns.Add("a_sfiyat", GetType(Double))
            DT.Columns.Add("a_grup1", GetType(String))
            DT.Columns.Add("a_grup2", GetType(String))
            DT.Columns.Add("a_grup3", GetType(String))
            DT.Columns.Add("a_ofiyat1", GetType(Double))
            DT.Columns.Add("a_ofiyat2", GetType(Double))
            DT.Columns.Add("a_ofiyat3", GetType(Double))
            DT.Columns.Add("a_ofiyat4", GetType(Double))
            DT.Columns.Add("a_ofiyat5", GetType(Double))
            DT.Columns.Add("a_ofiyat6", GetType(Double))
            DT.Columns.Add("a_puan", GetType(Double))
            DT.Columns.Add("a_tplu", GetType(String))
            DT.Columns.Add("a_ykasa", GetType(String))
            DT.Columns.Add("a_bartip", GetType(String))
            DT.Columns.Add("a_marka", GetType(String))
            DT.Columns.Add("a_model", GetType(String))
            DT.Columns.Add("a_raf", GetType(String))
            DT.Columns.Add("a_grup4", GetType(String))
            DT.Columns.Add("a_grup5", GetType(String))
            DT.Columns.Add("a_grup6", GetType(String))
            DT.Columns.Add("a_intpfiyat", GetType(Double))
            DT.Columns.Add("a_intvfiyat", GetType(Double))
            DT.Columns.Add("a_1brmbar", GetType(String))
            DT.Columns.Add("a_1brmfiy", GetType(Double))
            DT.Columns.Add("a_2brmbar", GetType(String))
            DT.Columns.Add("a_2brmfiy", GetType(Double))
            DT.Columns.Add("a_xen", GetType(String))
            DT.Columns.Add("a_xboy", GetType(String))
            DT.Columns.Add("a_xyuk", GetType(String))
            DT.Columns.Add("a_xagir", GetType(String))
            DT.Columns.Add("a_xrenk", GetType(String))
            DT.Columns.Add("a_xursur", GetType(String))
            DT.Columns.Add("a_kdvdh", GetType(String))
            DT.Columns.Add("a_renk", GetType(String))
            DT.Columns.Add("a_beden", GetType(String))
            DT.Columns.Add("a_kavala", GetType(String))
            DT.Columns.Add("a_renkadi", GetType(String))
            DT.Columns.Add("a_reftip", GetType(String))
            DT.Columns.Add("a_bilgi1", GetType(String))
            DT.Columns.Add("a_bilgi2", GetType(String))
            DT.Columns.Add("a_bilgi3", GetType(String))
            DT.Columns.Add("a_bilgi4", GetType(String))
            DT.Columns.Add("a_bilgi5", GetType(String))
            DT.Columns.Add("a_bilgi6", GetType(String))
            DT.Columns.Add("a_bilgi7", GetType(String))
            DT.Columns.Add("a_bilgi8", GetType(String))
            DT.Columns.Add("a_bilgi9", GetType(String))
            DT.Columns.Add("a_bilgi10", GetType(String))
            ' Six discount columns, one for each of the six a_ofiyat price columns above.
            DT.Columns.Add("a_ofiyisk1", GetType(Double))
            DT.Columns.Add("a_ofiyisk2", GetType(Double))
            DT.Columns.Add("a_ofiyisk3", GetType(Double))
            DT.Columns.Add("a_ofiyisk4", GetType(Double))
            DT.Columns.Add("a_ofiyisk5", GetType(Double))
            DT.Columns.Add("a_ofiyisk6", GetType(Double))
            DT.Columns.Add("a_1brmbartip", GetType(String))
            DT.Columns.Add("a_2brmbartip", GetType(String))
            DT.Columns.Add("a_bilgi11", GetType(String))
            DT.Columns.Add("a_bilgi12", GetType(String))
            DT.Columns.Add("a_bilgi13", GetType(String))
            DT.Columns.Add("a_bilgi14", GetType(String))
            DT.Columns.Add("a_bilgi15", GetType(String))
            DT.Columns.Add("a_bilgi16", GetType(String))
            DT.Columns.Add("a_bilgi17", GetType(String))
            DT.Columns.Add("a_bilgi18", GetType(String))
            DT.Columns.Add("a_bilgi19", GetType(String))
            DT.Columns.Add("a_bilgi20", GetType(String))
            ' Discount columns for the two a_int price columns added earlier.
            DT.Columns.Add("a_intpfisk", GetType(Double))
            DT.Columns.Add("a_intvfisk", GetType(Double))


        End Sub
    End Class

End Module
