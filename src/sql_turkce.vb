' Repairs Turkish text in a SQL Server database and in a set of script files. Button1 lists every
' user table and passes each table's name and id to Tablo_Turkcele. Tablo_Turkcele reads the whole
' table, runs each string value through Tr_Don, and writes back only the values that changed, with
' one UPDATE per cell. Button2 runs duzelt over a fixed list of script files, copying each line
' with ç and ş replaced by c and s. Button1's caption is the only progress display, and
' Tablo_Turkcele reads that caption to build its own per-record text.
Imports eyaz.eyazdll4

Public Class sql_turkce

    ''' <summary>
    ''' Maps nine specific characters to Turkish letters by plain substitution, each Replace acting
    ''' on the whole string. No target letter appears among the source characters, so the order of
    ''' the calls does not change the result; for example "Ãok" returns "Çok". Input containing none
    ''' of the nine characters comes back equal, and that equality is how Tablo_Turkcele decides to
    ''' skip a cell.
    ''' </summary>
    Public Function Tr_Don(ByVal S As String) As String
        S = S.Replace("Ã", "Ç")
        S = S.Replace("Í", "Ö")
        S = S.Replace("÷", "ö")
        S = S.Replace("-", "Ü")
        S = S.Replace("³", "ü")
        S = S.Replace("²", "ı")
        S = S.Replace("¦", "İ")
        S = S.Replace("º", "Ğ")
        S = S.Replace("Ì", "Ş")
        Return S
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim sor As String = ""
        Dim dt As New DataTable
        Dim dtT As New DataTable
        Dim i, j, k As Integer
        Dim Eski, Yeni As String
        Dim FieldName(512) As String
        Dim A As Integer = 1
        sor = ""
        ' xtype N'U' limits sysobjects to user tables, and the id returned here is the value
        ' syscolumns is filtered by in Tablo_Turkcele.
        sor = "SELECT name, id"
        sor = sor & " FROM sysobjects"
        sor = sor & " WHERE  (xtype = N'U')"
        sor = sor & " ORDER BY name"
        dtT = SQL_TABLO(sor, "T", False, False, False)
        For i = 0 To dtT.Rows.Count - 1
            ' i is zero-based, so with 40 tables the caption runs from 0 / 40 to 39 / 40. Refresh
            ' repaints it at once because the loop holds the UI thread without yielding.
            Button1.Text = NULA(dtT, i, "name") & " " & i & " / " & dtT.Rows.Count
            Button1.Refresh()
            Tablo_Turkcele(NULA(dtT, i, "name"), NULN(dtT, i, "id"))

            ' Puts back the table-level caption after Tablo_Turkcele has overwritten it with its
            ' per-record counter.
            Button1.Text = NULA(dtT, i, "name") & " " & i & " / " & dtT.Rows.Count
            Button1.Refresh()

        Next

    End Sub
    Sub Tablo_Turkcele(ByVal T As String, ByVal Id As Integer)
        Dim sor As String = ""
        Dim dt As New DataTable
        Dim dtT As New DataTable
        Dim i, j, k As Integer
        Dim Eski, Yeni As String
        Dim FieldName(512) As String
        Dim A As Integer = 1
        Dim Ana_Anahtar As String = ""
        Dim FN As String = ""
        Dim Txt As String = ""
        ' The caller's table-level caption is kept so each record update can append its own
        ' counter to it.
        Txt = Button1.Text
        sor = ""
        sor = "SELECT * "
        sor = sor & " FROM  [dbo].[syscolumns] "
        ' Columns with status = 0 are the ones whose values form the WHERE clause below, and they
        ' are kept in dtT.
        sor = sor & " WHERE id = " & Id & " AND status = 0"

        dtT = SQL_TABLO(sor, "T", False, False, False)
        sor = "SELECT * FROM " & T
        dt = SQL_TABLO(sor, "t", False, False, False)
        ' Only columns whose .NET type is String are candidates for conversion. FieldName is
        ' filled from index 1, so after the loop A is one past the last used slot: three string
        ' columns leave A at 4, and the inner loop runs j from 1 to 3. The array holds indices 0
        ' to 512.
        For j = 0 To dt.Columns.Count - 1
            If dt.Columns.Item(j).DataType.ToString = "System.String" Then
                FieldName(A) = dt.Columns(j).ColumnName
                A = A + 1
            End If
        Next
        ' WHERE values come from dt, which is read once before any update to this table is made
        ' and then kept in step with each value written.
        For i = 0 To dt.Rows.Count - 1
            For j = 1 To A - 1
                Eski = NULA(dt, i, FieldName(j))
                Yeni = Tr_Don(Eski)
                If Eski <> Yeni Then
                    Eski = Yeni
                    ' The new value is written as an N'' Unicode literal with each single quote
                    ' doubled, so a value O'Ç becomes N'O''Ç'.
                    sor = "UPDATE " & T & " SET " & FieldName(j) & " = N'" & Eski.Replace("'", "''") & "'"
                    sor = sor & "  WHERE "
                    Ana_Anahtar = ""
                    ' Each dtT column adds one equality term, chosen by its .NET type, and columns
                    ' of any type other than String, Int32, Double or DateTime add nothing. Terms
                    ' are joined with AND, and the first one is written without it.
                    For k = 0 To dtT.Rows.Count - 1
                        FN = NULA(dtT, k, "name")
                        If dt.Columns.Item(FN).DataType.ToString = "System.String" Then
                            If Ana_Anahtar = "" Then
                                Ana_Anahtar = " " & FN & " = N'" & Replace(NULA(dt, i, FN), "'", "''") & "' "
                            Else
                                Ana_Anahtar = Ana_Anahtar & " AND " & FN & " = N'" & Replace(NULA(dt, i, FN), "'", "''") & "' "
                            End If
                        End If
                        If dt.Columns.Item(FN).DataType.ToString = "System.Int32" Then
                            If Ana_Anahtar = "" Then
                                Ana_Anahtar = " " & FN & " = " & NULN(dt, i, FN) & " "
                            Else
                                Ana_Anahtar = Ana_Anahtar & " AND " & FN & " = " & NULN(dt, i, FN) & " "
                            End If
                        End If
                        If dt.Columns.Item(FN).DataType.ToString = "System.Double" Then
                            If Ana_Anahtar = "" Then
                                Ana_Anahtar = " " & FN & " = " & NULD(dt, i, FN) & " "
                            Else
                                Ana_Anahtar = Ana_Anahtar & " AND " & FN & " = " & NULD(dt, i, FN) & " "
                            End If
                        End If
                        If dt.Columns.Item(FN).DataType.ToString = "System.DateTime" Then
                            If Ana_Anahtar = "" Then
                                ' Dates go through TTAR.TR2UK before being quoted, so they are
                                ' compared as a string literal rather than a typed value.
                                Ana_Anahtar = " " & FN & " = N'" & TTAR.TR2UK(NULA(dt, i, FN)) & "' "
                            Else
                                Ana_Anahtar = Ana_Anahtar & " AND " & FN & " = N'" & TTAR.TR2UK(NULA(dt, i, FN)) & "' "
                            End If
                        End If
                    Next

                    ' If no dtT column has one of the four handled types, no UPDATE runs and the
                    ' cell in dt stays unchanged. A message box then halts the loop until it is
                    ' dismissed, and this happens once for every changed cell in that table.
                    If Ana_Anahtar <> "" Then
                        sor = sor & " " & Ana_Anahtar
                        SQL_KOS(sor, False)
                        dt.Rows(i).Item(FieldName(j)) = Eski
                        Button1.Refresh()
                        Button1.Text = Txt & "   Kayıt : " & i & " / " & dt.Rows.Count
                        Button1.Refresh()
                    Else
                        MsgBox("Anahtar Yok")
                    End If

                End If
            Next


        Next
    End Sub
    Private Sub sql_turkce_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Lisan_Yukle("T-SET", Me)
    End Sub
    Sub duzelt(ByVal dosya As String)
        Dim str1 As String = ""
        Dim str2 As String = ""
        Dim i As Integer = 0

        Try
            ' Input and output use the fixed file numbers 1 and 2 and share the same file name,
            ' with the output going to a subfolder of the input folder.
            FileOpen(1, "G:\KURTULAN\" & dosya, OpenMode.Input)
            FileOpen(2, "G:\KURTULAN\Z\" & dosya, OpenMode.Output)

            While Not EOF(1)
                str1 = ""
                str1 = LineInput(1)
                ' Only lowercase ç and ş are replaced; every other character, including uppercase
                ' Ç and Ş, is copied as read.
                str1 = str1.Replace("ç", "c")
                str1 = str1.Replace("ş", "s")
                PrintLine(2, str1)
            End While
            FileClose(1)
            FileClose(2)
        Catch ex As Exception
            FileClose(1)
            FileClose(2)
        End Try


    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Files are processed one after another in this order. Since duzelt catches its own
        ' errors, a failure on one name does not stop the rest, and the final message appears in
        ' every case.
        duzelt("BlobPostScript0001.sql")
        duzelt("BlobPreScript0001.sql")
        duzelt("Data0005.sql")
        duzelt("Data0008.sql")
        duzelt("Data0009.sql")
        duzelt("Data0012.sql")
        duzelt("Data0013.sql")
        duzelt("Data0014.sql")
        duzelt("Data0015.sql")
        duzelt("Data0016.sql")
        duzelt("Data0017.sql")
        duzelt("Data0018.sql")
        duzelt("Data0019.sql")
        duzelt("Data0020.sql")
        duzelt("Data0021.sql")
        duzelt("Data0022.sql")
        duzelt("Data0024.sql")
        duzelt("Data0026.sql")
        duzelt("Data0027.sql")
        duzelt("Data0028.sql")
        duzelt("Data0029.sql")
        duzelt("Data0030.sql")
        duzelt("Data0031.sql")
        duzelt("Data0033.sql")
        duzelt("Data0034.sql")
        duzelt("Data0035.sql")
        duzelt("Data0036.sql")
        duzelt("Data0037.sql")
        duzelt("Data0038.sql")
        duzelt("Data0039.sql")
        duzelt("Data0040.sql")
        duzelt("Data0041.sql")
        duzelt("Data0042.sql")
        duzelt("Data0043.sql")
        duzelt("Data0044.sql")
        duzelt("Data0045.sql")
        duzelt("Data0048.sql")
        duzelt("Data0051.sql")
        duzelt("Data0053.sql")
        duzelt("Data0058.sql")
        duzelt("Data0059.sql")
        duzelt("Data0060.sql")
        duzelt("Data0061.sql")
        duzelt("Data0062.sql")
        duzelt("Data0063.sql")
        duzelt("Data0064.sql")
        duzelt("Data0065.sql")
        duzelt("Data0067.sql")
        duzelt("Data0069.sql")
        duzelt("Data0070.sql")
        duzelt("Data0071.sql")
        duzelt("Data0072.sql")
        duzelt("Data0073.sql")
        duzelt("Data0074.sql")
        duzelt("Data0075.sql")
        duzelt("Data0076.sql")
        duzelt("Data0080.sql")
        duzelt("Data0081.sql")
        duzelt("Data0082.sql")
        duzelt("Data0083.sql")
        duzelt("Data0084.sql")
        duzelt("Data0087.sql")
        duzelt("Data0088.sql")
        duzelt("Data0089.sql")
        duzelt("Data0090.sql")
        duzelt("Data0091.sql")
        duzelt("Data0093.sql")
        duzelt("Data0106.sql")
        duzelt("Data0108.sql")
        duzelt("Data0113.sql")
        duzelt("Data0130.sql")
        duzelt("Data0138.sql")
        duzelt("Data0142.sql")
        duzelt("Data0148.sql")
        duzelt("Data0167.sql")
        duzelt("Data0168.sql")
        duzelt("Data0178.sql")
        duzelt("Data0187.sql")
        duzelt("Data0195.sql")
        duzelt("Data0205.sql")
        duzelt("Data0213.sql")
        duzelt("Data0220.sql")
        duzelt("Data0226.sql")
        duzelt("Data0227.sql")
        duzelt("Data0228.sql")
        duzelt("Data0229.sql")
        duzelt("Data0230.sql")
        duzelt("Data0231.sql")
        duzelt("Data0232.sql")
        duzelt("Data0233.sql")
        duzelt("Data0234.sql")
        duzelt("Data0235.sql")
        duzelt("Data0236.sql")
        duzelt("Data0237.sql")
        duzelt("Data0238.sql")
        duzelt("Data0239.sql")
        duzelt("Data0240.sql")
        duzelt("Data0241.sql")
        duzelt("Data0242.sql")
        duzelt("Data0243.sql")
        duzelt("Data0244.sql")
        duzelt("Data0245.sql")
        duzelt("Data0246.sql")
        duzelt("Data0247.sql")
        duzelt("Data0248.sql")
        duzelt("Data0249.sql")
        duzelt("Data0250.sql")
        duzelt("Data0251.sql")
        duzelt("Data0252.sql")
        duzelt("Data0253.sql")
        duzelt("Data0254.sql")
        duzelt("Data0255.sql")
        duzelt("Data0256.sql")
        duzelt("Data0257.sql")
        duzelt("Data0258.sql")
        duzelt("Data0259.sql")
        duzelt("Data0260.sql")
        duzelt("Data0261.sql")
        duzelt("Data0262.sql")
        duzelt("Data0263.sql")
        duzelt("Data0264.sql")
        duzelt("Data0268.sql")
        duzelt("Data0271.sql")
        duzelt("Data0275.sql")
        duzelt("Data0277.sql")
        duzelt("Indexes0001.sql")
        duzelt("Procedure0001.sql")
        duzelt("Table0001.sql")
        duzelt("View0001.sql")

        MsgBox("BİTTİ")
    End Sub
End Class
