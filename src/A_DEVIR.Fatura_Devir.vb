' Copies stock and invoice-link records from the database reached through EBAG, whose tables carry
' the prefix EFd, into the one reached through YBAG, whose tables carry the prefix YFd.
' Fatura_Devir runs twelve stages in a fixed order. Each stage reads rows into a DataTable with
' SQL_TABLO, loads every row into a Bilgi_D array, and sends one INSERT per row through SQL_KOS,
' while SetText2 reports the stage and the row reached. Stages one to nine copy records by date,
' stages ten and eleven copy fatirs links for the headers now in the target, and stage twelve
' pulls in older linked records.
Imports eyaz.eyazdll4
Imports Bilgi_D = GALBEREX.transfer.Bilgi_Deger

Partial Public Class A_DEVIR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All stages share the same working variables. Sorgu holds the SQL text, Virs holds the column
    ''' list, Virt holds the value list, and Ana_MA, Ana_TH and Bnc_MA hold the tables read. Each
    ''' stage resets these before use. The order of stages matters: stages ten and eleven read the
    ''' target's stkcmas and stkgmas, so they see the rows inserted by stages two and four only
    ''' because they run afterwards.
    ''' </summary>
    Sub Fatura_Devir()
        Dim Sorgu$ = ""
        Dim i&, tc&, tf&
        Dim Yaz1&, Yaz2&
        Dim Virs$ = "", Virt$ = ""
        Dim Ana_MA As New DataTable
        Dim Ana_TH As New DataTable
        Dim Bnc_MA As New DataTable
        Dim z%
        Virs = ""
        ' The column names come from the target table, not from the source. As a result, the
        ' SELECT asks the source only for columns the target has, and the INSERT lists the same
        ' names. A column that exists only in the source is left behind. A target column missing
        ' from the source makes the SELECT invalid SQL.
        Virs$ = Alan_Adlari(YBAG, YFd & "stkcdet")
        Sorgu = ""
        Sorgu = "SELECT "
        Sorgu &= " " & Virs
        Sorgu &= " FROM " & EFd & "stkcdet"
        ' The cutoff is inclusive, so a record dated exactly on Dev_Tar is copied. The date text
        ' from TTAR.TR2UK is placed inside an N'' Unicode literal rather than passed as a
        ' parameter.
        Sorgu &= " WHERE (a_tarih >= N'" & TTAR.TR2UK(Dev_Tar) & "')"
        ' The result replaces Ana_MA. The empty table created at declaration is not used after
        ' this.
        Ana_MA = SQL_TABLO(EBAG, Sorgu, "VERI", False, False, False)
        For i& = 0 To Ana_MA.Rows.Count - 1
            ' Progress text looks like "Fatura Devir 1/12 :5/200". It shows the stage number out
            ' of twelve, then the zero-based row index out of the row count, so the last row shows
            ' 199/200.
            SetText2("Fatura Devir 1/12 :" & i & "/" & Ana_MA.Rows.Count)
            ' A new Bilgi_D array is sized to the column count for every row. Temizle is run on it
            ' before the name, type and value of each column are filled in.
            Dim G(Ana_MA.Columns.Count - 1) As Bilgi_D
            transfer.Temizle(G)
            For z = 0 To Ana_MA.Columns.Count - 1
                G(z).S_1Adi = Ana_MA.Columns(z).ColumnName
                ' DataType.Name gives names such as Int32, String or DateTime, which transfer.Tip_Don
                ' receives together with the value to turn it into SQL text.
                G(z).S_2Tip = Ana_MA.Columns(z).DataType.Name
                ' NULA reads this row's value by column name. S_3Veri keeps that value until
                ' Tip_Don formats it in the next loop.
                G(z).S_3Veri = NULA(Ana_MA, i&, Ana_MA.Columns(z).ColumnName)
            Next
            Virt = ""
            Virs = ""
            ' Names and values are appended in the same column order, so the n-th name always
            ' pairs with the n-th value. The first column is written without a leading comma,
            ' which is detected by Virs still being empty. For example, with columns a_tur and
            ' a_id, Virs ends as "a_tur, a_id".
            For z = 0 To Ana_MA.Columns.Count - 1
                If Virs$ = "" Then
                    Virs = G(z).S_1Adi
                    Virt = transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                Else
                    Virs &= ", " & G(z).S_1Adi
                    Virt &= ", " & transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                End If
            Next
            Sorgu = ""
            ' Each source row becomes its own INSERT with the values written inline. A stage that
            ' reads 1,000 rows therefore sends 1,000 separate statements to the target.
            Sorgu = "INSERT INTO " & YFd & "stkcdet ( "
            Sorgu &= " " & Virs
            Sorgu &= " )"
            Sorgu &= " Values ( "
            Sorgu &= " " & Virt
            Sorgu &= " )"
            ' The If has an empty body, so the loop goes on to the next row whatever SQL_KOS
            ' returns.
            If SQL_KOS(YBAG, Sorgu, False) Then
            End If
        Next
        Virs = ""
        ' Stage two repeats the read, convert and insert pattern for stkcmas, using the same
        ' inclusive cutoff. Stage ten later reads these rows back from the target.
        Virs$ = Alan_Adlari(YBAG, YFd & "stkcmas")
        Sorgu = ""
        Sorgu = "SELECT "
        Sorgu &= " " & Virs
        Sorgu &= " FROM " & EFd & "stkcmas"
        Sorgu &= " WHERE (a_tarih >= N'" & TTAR.TR2UK(Dev_Tar) & "')"
        Ana_MA = SQL_TABLO(EBAG, Sorgu, "VERI", False, False, False)
        For i& = 0 To Ana_MA.Rows.Count - 1
            ' The stage label here and in later stages is the only thing that tells the user which
            ' table is being copied.
            SetText2("Fatura Devir 2/12 :" & i & "/" & Ana_MA.Rows.Count)
            Dim G(Ana_MA.Columns.Count - 1) As Bilgi_D
            transfer.Temizle(G)
            For z = 0 To Ana_MA.Columns.Count - 1
                G(z).S_1Adi = Ana_MA.Columns(z).ColumnName
                G(z).S_2Tip = Ana_MA.Columns(z).DataType.Name
                G(z).S_3Veri = NULA(Ana_MA, i&, Ana_MA.Columns(z).ColumnName)
            Next
            Virt = ""
            Virs = ""
            For z = 0 To Ana_MA.Columns.Count - 1
                If Virs$ = "" Then
                    Virs = G(z).S_1Adi
                    Virt = transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                Else
                    Virs &= ", " & G(z).S_1Adi
                    Virt &= ", " & transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                End If
            Next
            Sorgu = ""
            Sorgu = "INSERT INTO " & YFd & "stkcmas ( "
            Sorgu &= " " & Virs
            Sorgu &= " )"
            Sorgu &= " Values ( "
            Sorgu &= " " & Virt
            Sorgu &= " )"
            If SQL_KOS(YBAG, Sorgu, False) Then
            End If
        Next
        Virs = ""
        ' Stage three copies stkgdet in the same way and with the same date filter.
        Virs$ = Alan_Adlari(YBAG, YFd & "stkgdet")
        Sorgu = ""
        Sorgu = "SELECT "
        Sorgu &= " " & Virs
        Sorgu &= " FROM " & EFd & "stkgdet"
        Sorgu &= " WHERE (a_tarih >= N'" & TTAR.TR2UK(Dev_Tar) & "')"
        Ana_MA = SQL_TABLO(EBAG, Sorgu, "VERI", False, False, False)
        For i& = 0 To Ana_MA.Rows.Count - 1
            SetText2("Fatura Devir 3/12 :" & i & "/" & Ana_MA.Rows.Count)
            Dim G(Ana_MA.Columns.Count - 1) As Bilgi_D
            transfer.Temizle(G)
            For z = 0 To Ana_MA.Columns.Count - 1
                G(z).S_1Adi = Ana_MA.Columns(z).ColumnName
                G(z).S_2Tip = Ana_MA.Columns(z).DataType.Name
                G(z).S_3Veri = NULA(Ana_MA, i&, Ana_MA.Columns(z).ColumnName)
            Next
            Virt = ""
            Virs = ""
            For z = 0 To Ana_MA.Columns.Count - 1
                If Virs$ = "" Then
                    Virs = G(z).S_1Adi
                    Virt = transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                Else
                    Virs &= ", " & G(z).S_1Adi
                    Virt &= ", " & transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                End If
            Next
            Sorgu = ""
            Sorgu = "INSERT INTO " & YFd & "stkgdet ( "
            Sorgu &= " " & Virs
            Sorgu &= " )"
            Sorgu &= " Values ( "
            Sorgu &= " " & Virt
            Sorgu &= " )"
            If SQL_KOS(YBAG, Sorgu, False) Then
            End If
        Next
        Virs = ""
        ' Stage four copies stkgmas. Stage eleven later reads these target rows back to find their
        ' fatirs links.
        Virs$ = Alan_Adlari(YBAG, YFd & "stkgmas")
        Sorgu = ""
        Sorgu = "SELECT "
        Sorgu &= " " & Virs
        Sorgu &= " FROM " & EFd & "stkgmas"
        Sorgu &= " WHERE (a_tarih >= N'" & TTAR.TR2UK(Dev_Tar) & "')"
        Ana_MA = SQL_TABLO(EBAG, Sorgu, "VERI", False, False, False)
        For i& = 0 To Ana_MA.Rows.Count - 1
            SetText2("Fatura Devir 4/12 :" & i & "/" & Ana_MA.Rows.Count)
            Dim G(Ana_MA.Columns.Count - 1) As Bilgi_D
            transfer.Temizle(G)
            For z = 0 To Ana_MA.Columns.Count - 1
                G(z).S_1Adi = Ana_MA.Columns(z).ColumnName
                G(z).S_2Tip = Ana_MA.Columns(z).DataType.Name
                G(z).S_3Veri = NULA(Ana_MA, i&, Ana_MA.Columns(z).ColumnName)
            Next
            Virt = ""
            Virs = ""
            For z = 0 To Ana_MA.Columns.Count - 1
                If Virs$ = "" Then
                    Virs = G(z).S_1Adi
                    Virt = transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                Else
                    Virs &= ", " & G(z).S_1Adi
                    Virt &= ", " & transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                End If
            Next
            Sorgu = ""
            Sorgu = "INSERT INTO " & YFd & "stkgmas ( "
            Sorgu &= " " & Virs
            Sorgu &= " )"
            Sorgu &= " Values ( "
            Sorgu &= " " & Virt
            Sorgu &= " )"
            If SQL_KOS(YBAG, Sorgu, False) Then
            End If
        Next
        Virs = ""
        ' Stage five copies stkhdet dated on or after the cutoff.
        Virs$ = Alan_Adlari(YBAG, YFd & "stkhdet")
        Sorgu = ""
        Sorgu = "SELECT "
        Sorgu &= " " & Virs
        Sorgu &= " FROM " & EFd & "stkhdet"
        Sorgu &= " WHERE (a_tarih >= N'" & TTAR.TR2UK(Dev_Tar) & "')"
        ' Types 9 and 5 are excluded here. Stage eight copies them separately and negates their
        ' a_id.
        Sorgu &= " AND (a_tur <> 9)"
        Sorgu &= " AND (a_tur <> 5)"
        Ana_MA = SQL_TABLO(EBAG, Sorgu, "VERI", False, False, False)
        For i& = 0 To Ana_MA.Rows.Count - 1
            SetText2("Fatura Devir 5/12 :" & i & "/" & Ana_MA.Rows.Count)
            Dim G(Ana_MA.Columns.Count - 1) As Bilgi_D
            transfer.Temizle(G)
            For z = 0 To Ana_MA.Columns.Count - 1
                G(z).S_1Adi = Ana_MA.Columns(z).ColumnName
                G(z).S_2Tip = Ana_MA.Columns(z).DataType.Name
                G(z).S_3Veri = NULA(Ana_MA, i&, Ana_MA.Columns(z).ColumnName)
            Next
            Virt = ""
            Virs = ""
            For z = 0 To Ana_MA.Columns.Count - 1
                If Virs$ = "" Then
                    Virs = G(z).S_1Adi
                    Virt = transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                Else
                    Virs &= ", " & G(z).S_1Adi
                    Virt &= ", " & transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                End If
            Next
            Sorgu = ""
            Sorgu = "INSERT INTO " & YFd & "stkhdet ( "
            Sorgu &= " " & Virs
            Sorgu &= " )"
            Sorgu &= " Values ( "
            Sorgu &= " " & Virt
            Sorgu &= " )"
            If SQL_KOS(YBAG, Sorgu, False) Then
            End If
        Next
        Virs = ""
        ' Stage six copies stkhmas headers with the same date filter and type exclusion as stage
        ' five, so the detail and header rows of a record are handled alike.
        Virs$ = Alan_Adlari(YBAG, YFd & "stkhmas")
        Sorgu = ""
        Sorgu = "SELECT "
        Sorgu &= " " & Virs
        Sorgu &= " FROM " & EFd & "stkhmas"
        Sorgu &= "  WHERE     (a_tarih >= N'" & TTAR.TR2UK(Dev_Tar) & "')"
        ' Types 9 and 5 are left for stage nine, which negates their ids.
        Sorgu &= " AND (a_tur <> 9)"
        Sorgu &= " AND (a_tur <> 5)"
        Ana_MA = SQL_TABLO(EBAG, Sorgu, "VERI", False, False, False)
        For i& = 0 To Ana_MA.Rows.Count - 1
            SetText2("Fatura Devir 6/12 :" & i & "/" & Ana_MA.Rows.Count)
            Dim G(Ana_MA.Columns.Count - 1) As Bilgi_D
            transfer.Temizle(G)
            For z = 0 To Ana_MA.Columns.Count - 1
                G(z).S_1Adi = Ana_MA.Columns(z).ColumnName
                G(z).S_2Tip = Ana_MA.Columns(z).DataType.Name
                G(z).S_3Veri = NULA(Ana_MA, i&, Ana_MA.Columns(z).ColumnName)
            Next
            Virt = ""
            Virs = ""
            For z = 0 To Ana_MA.Columns.Count - 1
                If Virs$ = "" Then
                    Virs = G(z).S_1Adi
                    Virt = transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                Else
                    Virs &= ", " & G(z).S_1Adi
                    Virt &= ", " & transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                End If
            Next
            Sorgu = ""
            Sorgu = "INSERT INTO " & YFd & "stkhmas ( "
            Sorgu &= " " & Virs
            Sorgu &= " )"
            Sorgu &= " Values ( "
            Sorgu &= " " & Virt
            Sorgu &= " )"
            If SQL_KOS(YBAG, Sorgu, False) Then
            End If
        Next
        Virs = ""
        ' Unlike the other stages, this column list is taken from the source mustahsil table via
        ' Alan_Adlari_Tablolu rather than from the target. The INSERT uses the column names of the
        ' joined result.
        Virs$ = Alan_Adlari_Tablolu(EBAG, EFd & "mustahsil")
        Sorgu = ""
        Sorgu = "SELECT "
        Sorgu &= " " & Virs
        ' The join on both a_tur and a_id means a mustahsil row is copied only when a stkhmas row
        ' with the same type and id exists in the source. No a_tur exclusion is applied here, so
        ' types 9 and 5 are copied as well.
        Sorgu &= " FROM " & EFd & "mustahsil INNER JOIN"
        Sorgu &= " " & EFd & "stkhmas ON " & EFd & "mustahsil.a_tur = " & EFd & "stkhmas.a_tur AND " & EFd & "mustahsil.a_id = " & EFd & "stkhmas.a_id"
        Sorgu &= " WHERE (a_tarih >= N'" & TTAR.TR2UK(Dev_Tar) & "')"
        Ana_MA = SQL_TABLO(EBAG, Sorgu, "VERI", False, False, False)
        For i& = 0 To Ana_MA.Rows.Count - 1
            ' Stage seven's rows are inserted into the target's mustahsil table.
            SetText2("Fatura Devir 7/12 :" & i & "/" & Ana_MA.Rows.Count)
            Dim G(Ana_MA.Columns.Count - 1) As Bilgi_D
            transfer.Temizle(G)
            For z = 0 To Ana_MA.Columns.Count - 1
                G(z).S_1Adi = Ana_MA.Columns(z).ColumnName
                G(z).S_2Tip = Ana_MA.Columns(z).DataType.Name
                G(z).S_3Veri = NULA(Ana_MA, i&, Ana_MA.Columns(z).ColumnName)
            Next
            Virt = ""
            Virs = ""
            For z = 0 To Ana_MA.Columns.Count - 1
                If Virs$ = "" Then
                    Virs = G(z).S_1Adi
                    Virt = transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                Else
                    Virs &= ", " & G(z).S_1Adi
                    Virt &= ", " & transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                End If
            Next
            Sorgu = ""
            Sorgu = "INSERT INTO " & YFd & "mustahsil ( "
            Sorgu &= " " & Virs
            Sorgu &= " )"
            Sorgu &= " Values ( "
            Sorgu &= " " & Virt
            Sorgu &= " )"
            If SQL_KOS(YBAG, Sorgu, False) Then
            End If
        Next

        Virs = ""
        ' Stage eight reads only the types 9 and 5 that stage five skipped.
        Virs$ = Alan_Adlari(YBAG, YFd & "stkhdet")
        Sorgu = ""
        Sorgu = "SELECT " & Virs
        Sorgu &= " FROM " & EFd & "stkhdet"
        Sorgu &= "  WHERE (a_tarih >= N'" & TTAR.TR2UK(Dev_Tar) & "')"
        ' Together with stage five, this covers every stkhdet row on or after the cutoff exactly
        ' once: those with a_tur 9 or 5 here, and the rest there.
        Sorgu &= " AND (a_tur = 9 OR a_tur = 5)"
        Ana_MA = SQL_TABLO(EBAG, Sorgu, "t", False, False, False)
        For i& = 0 To Ana_MA.Rows.Count - 1
            SetText2("Fatura Devir 8/12 :" & i & "/" & Ana_MA.Rows.Count)
            Dim G(Ana_MA.Columns.Count - 1) As Bilgi_D
            transfer.Temizle(G)
            For z = 0 To Ana_MA.Columns.Count - 1
                G(z).S_1Adi = Ana_MA.Columns(z).ColumnName
                G(z).S_2Tip = Ana_MA.Columns(z).DataType.Name
                G(z).S_3Veri = NULA(Ana_MA, i&, Ana_MA.Columns(z).ColumnName)
            Next
            ' Index_Bul finds the a_id slot by name, and its value is replaced by its negation
            ' through Val. For example, an a_id of 42 becomes -42 before Tip_Don formats it. Every
            ' type 9 or type 5 row copied in this stage is inserted with a negated id.
            G(transfer.Index_Bul(G, "a_id")).S_3Veri = (Val(G(transfer.Index_Bul(G, "a_id")).S_3Veri) * -1)
            Virt = ""
            Virs = ""
            For z = 0 To Ana_MA.Columns.Count - 1
                If Virs$ = "" Then
                    Virs = G(z).S_1Adi
                    Virt = transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                Else
                    Virs &= ", " & G(z).S_1Adi
                    Virt &= ", " & transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                End If
            Next
            Sorgu = ""
            Sorgu = "INSERT INTO " & YFd & "stkhdet ( "
            Sorgu &= " " & Virs
            Sorgu &= " )"
            Sorgu &= " Values ( "
            Sorgu &= " " & Virt
            Sorgu &= " )"
            If SQL_KOS(YBAG, Sorgu, False) Then
            End If
        Next

        Virs = ""
        ' Stage nine copies the type 9 and 5 stkhmas headers, which stage six skipped.
        Virs$ = Alan_Adlari(YBAG, YFd & "stkhmas")
        Sorgu = ""
        Sorgu = "SELECT " & Virs
        Sorgu &= " FROM " & EFd & "stkhmas"
        Sorgu &= "  WHERE (a_tarih >= N'" & TTAR.TR2UK(Dev_Tar) & "')"
        Sorgu &= " AND (a_tur = 9 OR a_tur = 5)"
        Ana_MA = SQL_TABLO(EBAG, Sorgu, "v", False, False, False)
        For i& = 0 To Ana_MA.Rows.Count - 1
            SetText2("Fatura Devir 9/12 :" & i & "/" & Ana_MA.Rows.Count)
            Dim G(Ana_MA.Columns.Count - 1) As Bilgi_D
            transfer.Temizle(G)
            For z = 0 To Ana_MA.Columns.Count - 1
                G(z).S_1Adi = Ana_MA.Columns(z).ColumnName
                G(z).S_2Tip = Ana_MA.Columns(z).DataType.Name
                G(z).S_3Veri = NULA(Ana_MA, i&, Ana_MA.Columns(z).ColumnName)
            Next
            ' The header ids are negated in the same way as the detail rows in stage eight, so a
            ' header and its details keep matching a_tur and a_id in the target. For example, both
            ' become -42.
            G(transfer.Index_Bul(G, "a_id")).S_3Veri = (Val(G(transfer.Index_Bul(G, "a_id")).S_3Veri) * -1)
            Virt = ""
            Virs = ""
            For z = 0 To Ana_MA.Columns.Count - 1
                If Virs$ = "" Then
                    Virs = G(z).S_1Adi
                    Virt = transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                Else
                    Virs &= ", " & G(z).S_1Adi
                    Virt &= ", " & transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                End If
            Next
            Sorgu = ""
            Sorgu = "INSERT INTO " & YFd & "stkhmas ( "
            Sorgu &= " " & Virs
            Sorgu &= " )"
            Sorgu &= " Values ( "
            Sorgu &= " " & Virt
            Sorgu &= " )"
            If SQL_KOS(YBAG, Sorgu, False) Then
            End If
        Next
        Sorgu = ""
        ' Stage ten reads back every stkcmas header now in the target, with no filter. This
        ' includes rows the target held before this run. Each a_tur and a_id pair is then used as
        ' the key for looking up fatirs links in the source.
        Sorgu = " SELECT " & YFd & "stkcmas.a_tur, " & YFd & "stkcmas.a_id "
        Sorgu &= " FROM " & YFd & "stkcmas"
        Bnc_MA = SQL_TABLO(YBAG, Sorgu, "s", False, False, False)
        For i& = 0 To Bnc_MA.Rows.Count - 1
            ' The progress count here is the number of target headers, not the number of links
            ' copied.
            SetText2("Fatura Devir 10/12 :" & i & "/" & Bnc_MA.Rows.Count)
            Virs = ""
            Virs$ = Alan_Adlari(YBAG, YFd & "fatirs")
            Sorgu = ""
            ' Only these four link columns are read, so the INSERT below always lists f_tur, f_id,
            ' i_tur and i_id, in that order.
            Sorgu &= " SELECT f_tur, f_id, i_tur, i_id "
            Sorgu &= " FROM " & EFd & "fatirs"
            ' The values from NULN are placed in the query without quotes. A header that has no
            ' fatirs rows gives an empty Ana_TH, and nothing is inserted for it.
            Sorgu &= " WHERE f_tur = " & NULN(Bnc_MA, i&, "a_tur") & " AND f_id = " & NULN(Bnc_MA, i&, "a_id") & ""
            Ana_TH = SQL_TABLO(EBAG, Sorgu, "s", False, False, False)
            ' A single header can have several links, and each one becomes its own INSERT.
            For tf& = 0 To Ana_TH.Rows.Count - 1
                Dim G(Ana_TH.Columns.Count - 1) As Bilgi_D
                transfer.Temizle(G)
                For z = 0 To Ana_TH.Columns.Count - 1
                    G(z).S_1Adi = Ana_TH.Columns(z).ColumnName
                    G(z).S_2Tip = Ana_TH.Columns(z).DataType.Name
                    G(z).S_3Veri = NULA(Ana_TH, tf&, Ana_TH.Columns(z).ColumnName)
                Next
                ' The column and value lists are rebuilt for each link row, so values never carry
                ' over from the previous link.
                Virt = ""
                Virs = ""
                For z = 0 To Ana_TH.Columns.Count - 1
                    If Virs$ = "" Then
                        Virs = G(z).S_1Adi
                        Virt = transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                    Else
                        Virs &= ", " & G(z).S_1Adi
                        Virt &= ", " & transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                    End If
                Next
                Sorgu = ""
                ' The links are inserted as read, with f_id and i_id unchanged, even for headers
                ' whose ids stages eight and nine negated.
                Sorgu = "INSERT INTO " & YFd & "fatirs ( "
                Sorgu &= " " & Virs
                Sorgu &= " )"
                Sorgu &= " Values ( "
                Sorgu &= " " & Virt
                Sorgu &= " )"
                If SQL_KOS(YBAG, Sorgu, False) Then
                End If
            Next
        Next
        Sorgu = ""
        ' Stage eleven repeats stage ten for the stkgmas headers in the target. If a type and id
        ' pair exists in both stkcmas and stkgmas, its fatirs links are fetched and inserted once
        ' in each stage.
        Sorgu = " SELECT " & YFd & "stkgmas.a_tur, " & YFd & "stkgmas.a_id "
        Sorgu &= " FROM " & YFd & "stkgmas"
        Bnc_MA = SQL_TABLO(YBAG, Sorgu, "s", False, False, False)
        For i& = 0 To Bnc_MA.Rows.Count - 1
            ' Because Bnc_MA is overwritten here, stage ten's header list is no longer available
            ' after this point.
            SetText2("Fatura Devir 11/12 :" & i & "/" & Bnc_MA.Rows.Count)
            Virs = ""
            Virs$ = Alan_Adlari(YBAG, YFd & "fatirs")
            Sorgu = ""
            ' The same four link columns and the same key lookup are used as in stage ten.
            Sorgu &= " SELECT f_tur, f_id, i_tur, i_id "
            Sorgu &= " FROM " & EFd & "fatirs"
            Sorgu &= " WHERE f_tur = " & NULN(Bnc_MA, i&, "a_tur") & " AND f_id = " & NULN(Bnc_MA, i&, "a_id") & ""
            Ana_TH = SQL_TABLO(EBAG, Sorgu, "s", False, False, False)
            For tf& = 0 To Ana_TH.Rows.Count - 1
                Dim G(Ana_TH.Columns.Count - 1) As Bilgi_D
                transfer.Temizle(G)
                For z = 0 To Ana_TH.Columns.Count - 1
                    G(z).S_1Adi = Ana_TH.Columns(z).ColumnName
                    G(z).S_2Tip = Ana_TH.Columns(z).DataType.Name
                    G(z).S_3Veri = NULA(Ana_TH, tf&, Ana_TH.Columns(z).ColumnName)
                Next
                Virt = ""
                Virs = ""
                For z = 0 To Ana_TH.Columns.Count - 1
                    If Virs$ = "" Then
                        Virs = G(z).S_1Adi
                        Virt = transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                    Else
                        Virs &= ", " & G(z).S_1Adi
                        Virt &= ", " & transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                    End If
                Next
                Sorgu = ""
                ' Each link row found for an stkgmas header is inserted into the target fatirs.
                Sorgu = "INSERT INTO " & YFd & "fatirs ( "
                Sorgu &= " " & Virs
                Sorgu &= " )"
                Sorgu &= " Values ( "
                Sorgu &= " " & Virt
                Sorgu &= " )"
                If SQL_KOS(YBAG, Sorgu, False) Then
                End If
            Next
        Next
        Sorgu = ""
        ' Stage twelve joins fatirs to stkhmas twice. On the f side the header date is returned as
        ' Fat_Tar. On the i side, aliased stkhmas_1, the date is returned as Irs_Tar.
        Sorgu = "SELECT " & EFd & "fatirs.f_tur, " & EFd & "fatirs.f_id, " & EFd & "fatirs.i_tur, " & EFd & "fatirs.i_id, " & EFd & "stkhmas.a_tarih AS Fat_Tar, "
        Sorgu &= " " & EFd & "stkhmas_1.a_tarih AS Irs_Tar"
        Sorgu &= " FROM " & EFd & "fatirs INNER JOIN"
        Sorgu &= " " & EFd & "stkhmas ON " & EFd & "fatirs.f_tur = " & EFd & "stkhmas.a_tur AND " & EFd & "fatirs.f_id = " & EFd & "stkhmas.a_id INNER JOIN"
        Sorgu &= " " & EFd & "stkhmas " & EFd & "stkhmas_1 ON " & EFd & "fatirs.i_tur = " & EFd & "stkhmas_1.a_tur AND "
        Sorgu &= " " & EFd & "fatirs.i_id = " & EFd & "stkhmas_1.a_id"
        Sorgu &= " WHERE "
        ' A link is kept only when the f-side date is on or after Dev_Tar and the i-side date is
        ' strictly before it. Such an i-side stkhmas header was not picked up by the dated stages
        ' above.
        Sorgu &= " (" & EFd & "stkhmas.a_tarih >= N'" & TTAR.TR2UK(Dev_Tar) & "') "
        Sorgu &= " AND (" & EFd & "stkhmas_1.a_tarih < N'" & TTAR.TR2UK(Dev_Tar) & "')"
        ' Ordering by the i-side date means older records are copied first. When a record appears
        ' in several links, it is processed at its first appearance in this order.
        Sorgu &= " ORDER BY " & EFd & "stkhmas_1.a_tarih"
        Ana_TH = SQL_TABLO(EBAG, Sorgu, "s", False, False, False)
        ' A delivery note linked to several invoices appears once per link, but its rows are read
        ' and inserted only the first time it is met.
        Dim Irs_Gorulen As New System.Collections.Generic.HashSet(Of String)
        ' Yaz1 walks the link rows, and each new i-side record is copied from all six stock tables
        ' in turn.
        For Yaz1& = 0 To Ana_TH.Rows.Count - 1
            SetText2("Fatura Devir 12/12 :" & Yaz1 & "/" & Ana_TH.Rows.Count)
            ' HashSet.Add returns False for a key that is already present. For example, a second
            ' link to type 3, id 17 produces "3/17" again, and that row is skipped. The "/" keeps
            ' pairs apart that would otherwise merge: 1 with 23 and 12 with 3 would both read 123
            ' without it.
            If Not Irs_Gorulen.Add(NULN(Ana_TH, Yaz1&, "i_tur") & "/" & NULN(Ana_TH, Yaz1&, "i_id")) Then Continue For
            Virs = ""
            ' The linked record's rows are read from each source table by the i-side a_tur and
            ' a_id, using the target's column list, in the same table order as stages one to six.
            Virs$ = Alan_Adlari(YBAG, YFd & "stkcdet")
            Sorgu = ""
            Sorgu = "SELECT " & Virs
            Sorgu &= " FROM " & EFd & "stkcdet"
            ' The ids are used exactly as stored in fatirs. The negation applied in stages eight
            ' and nine is not applied here.
            Sorgu &= " WHERE (a_tur = " & NULN(Ana_TH, Yaz1&, "i_tur") & ") AND (a_id = " & NULN(Ana_TH, Yaz1&, "i_id") & ")"
            ' Bnc_MA is refilled for every linked record and every table. The link list stays in
            ' Ana_TH, so the outer loop is not disturbed.
            Bnc_MA = SQL_TABLO(EBAG, Sorgu, "VERI", False, False, False)
            For i& = 0 To Bnc_MA.Rows.Count - 1
                Dim G(Bnc_MA.Columns.Count - 1) As Bilgi_D
                transfer.Temizle(G)
                For z = 0 To Bnc_MA.Columns.Count - 1
                    G(z).S_1Adi = Bnc_MA.Columns(z).ColumnName
                    G(z).S_2Tip = Bnc_MA.Columns(z).DataType.Name
                    G(z).S_3Veri = NULA(Bnc_MA, i&, Bnc_MA.Columns(z).ColumnName)
                Next
                Virt = ""
                Virs = ""
                For z = 0 To Bnc_MA.Columns.Count - 1
                    If Virs$ = "" Then
                        Virs = G(z).S_1Adi
                        Virt = transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                    Else
                        Virs &= ", " & G(z).S_1Adi
                        Virt &= ", " & transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                    End If
                Next
                Sorgu = ""
                Sorgu = "INSERT INTO " & YFd & "stkcdet ( "
                Sorgu &= " " & Virs
                Sorgu &= " )"
                Sorgu &= " Values ( "
                Sorgu &= " " & Virt
                Sorgu &= " )"
                ' The empty If means a failed insert does not stop the remaining tables for this
                ' record.
                If SQL_KOS(YBAG, Sorgu, False) Then
                End If
            Next
            Virs = ""
            ' Next comes the stkcmas row of the same linked record, read by the same key.
            Virs$ = Alan_Adlari(YBAG, YFd & "stkcmas")
            Sorgu = ""
            Sorgu = "SELECT " & Virs
            Sorgu &= " FROM " & EFd & "stkcmas"
            Sorgu &= " WHERE (a_tur = " & NULN(Ana_TH, Yaz1&, "i_tur") & ") AND (a_id = " & NULN(Ana_TH, Yaz1&, "i_id") & ")"
            Bnc_MA = SQL_TABLO(EBAG, Sorgu, "VERI", False, False, False)
            For i& = 0 To Bnc_MA.Rows.Count - 1
                Dim G(Bnc_MA.Columns.Count - 1) As Bilgi_D
                transfer.Temizle(G)
                For z = 0 To Bnc_MA.Columns.Count - 1
                    G(z).S_1Adi = Bnc_MA.Columns(z).ColumnName
                    G(z).S_2Tip = Bnc_MA.Columns(z).DataType.Name
                    G(z).S_3Veri = NULA(Bnc_MA, i&, Bnc_MA.Columns(z).ColumnName)
                Next
                Virt = ""
                Virs = ""
                For z = 0 To Bnc_MA.Columns.Count - 1
                    If Virs$ = "" Then
                        Virs = G(z).S_1Adi
                        Virt = transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                    Else
                        Virs &= ", " & G(z).S_1Adi
                        Virt &= ", " & transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                    End If
                Next
                Sorgu = ""
                Sorgu = "INSERT INTO " & YFd & "stkcmas ( "
                Sorgu &= " " & Virs
                Sorgu &= " )"
                Sorgu &= " Values ( "
                Sorgu &= " " & Virt
                Sorgu &= " )"
                If SQL_KOS(YBAG, Sorgu, False) Then
                End If
            Next
            Virs = ""
            ' Next comes the stkgdet rows of the linked record.
            Virs$ = Alan_Adlari(YBAG, YFd & "stkgdet")
            Sorgu = ""
            Sorgu = "SELECT " & Virs
            Sorgu &= " FROM " & EFd & "stkgdet"
            Sorgu &= " WHERE (a_tur = " & NULN(Ana_TH, Yaz1&, "i_tur") & ") AND (a_id = " & NULN(Ana_TH, Yaz1&, "i_id") & ")"
            Bnc_MA = SQL_TABLO(EBAG, Sorgu, "VERI", False, False, False)
            For i& = 0 To Bnc_MA.Rows.Count - 1
                Dim G(Bnc_MA.Columns.Count - 1) As Bilgi_D
                transfer.Temizle(G)
                For z = 0 To Bnc_MA.Columns.Count - 1
                    G(z).S_1Adi = Bnc_MA.Columns(z).ColumnName
                    G(z).S_2Tip = Bnc_MA.Columns(z).DataType.Name
                    G(z).S_3Veri = NULA(Bnc_MA, i&, Bnc_MA.Columns(z).ColumnName)
                Next
                Virt = ""
                Virs = ""
                For z = 0 To Bnc_MA.Columns.Count - 1
                    If Virs$ = "" Then
                        Virs = G(z).S_1Adi
                        Virt = transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                    Else
                        Virs &= ", " & G(z).S_1Adi
                        Virt &= ", " & transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                    End If
                Next
                Sorgu = ""
                Sorgu = "INSERT INTO " & YFd & "stkgdet ( "
                Sorgu &= " " & Virs
                Sorgu &= " )"
                Sorgu &= " Values ( "
                Sorgu &= " " & Virt
                Sorgu &= " )"
                If SQL_KOS(YBAG, Sorgu, False) Then
                End If
            Next
            Virs = ""
            ' Next comes the stkgmas row of the linked record.
            Virs$ = Alan_Adlari(YBAG, YFd & "stkgmas")
            Sorgu = ""
            Sorgu = "SELECT " & Virs
            Sorgu &= " FROM " & EFd & "stkgmas"
            Sorgu &= " WHERE (a_tur = " & NULN(Ana_TH, Yaz1&, "i_tur") & ") AND (a_id = " & NULN(Ana_TH, Yaz1&, "i_id") & ")"
            Bnc_MA = SQL_TABLO(EBAG, Sorgu, "VERI", False, False, False)
            For i& = 0 To Bnc_MA.Rows.Count - 1
                Dim G(Bnc_MA.Columns.Count - 1) As Bilgi_D
                transfer.Temizle(G)
                For z = 0 To Bnc_MA.Columns.Count - 1
                    G(z).S_1Adi = Bnc_MA.Columns(z).ColumnName
                    G(z).S_2Tip = Bnc_MA.Columns(z).DataType.Name
                    G(z).S_3Veri = NULA(Bnc_MA, i&, Bnc_MA.Columns(z).ColumnName)
                Next
                Virt = ""
                Virs = ""
                For z = 0 To Bnc_MA.Columns.Count - 1
                    If Virs$ = "" Then
                        Virs = G(z).S_1Adi
                        Virt = transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                    Else
                        Virs &= ", " & G(z).S_1Adi
                        Virt &= ", " & transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                    End If
                Next
                Sorgu = ""
                Sorgu = "INSERT INTO " & YFd & "stkgmas ( "
                Sorgu &= " " & Virs
                Sorgu &= " )"
                Sorgu &= " Values ( "
                Sorgu &= " " & Virt
                Sorgu &= " )"
                If SQL_KOS(YBAG, Sorgu, False) Then
                End If
            Next
            Virs = ""
            ' Next comes the stkhdet rows of the linked record, with no a_tur exclusion. Types 9
            ' and 5 are copied here with their ids unchanged.
            Virs$ = Alan_Adlari(YBAG, YFd & "stkhdet")
            Sorgu = ""
            Sorgu = "SELECT " & Virs
            Sorgu &= " FROM " & EFd & "stkhdet"
            Sorgu &= " WHERE (a_tur = " & NULN(Ana_TH, Yaz1&, "i_tur") & ") AND (a_id = " & NULN(Ana_TH, Yaz1&, "i_id") & ")"
            Bnc_MA = SQL_TABLO(EBAG, Sorgu, "VERI", False, False, False)
            For i& = 0 To Bnc_MA.Rows.Count - 1
                Dim G(Bnc_MA.Columns.Count - 1) As Bilgi_D
                transfer.Temizle(G)
                For z = 0 To Bnc_MA.Columns.Count - 1
                    G(z).S_1Adi = Bnc_MA.Columns(z).ColumnName
                    G(z).S_2Tip = Bnc_MA.Columns(z).DataType.Name
                    G(z).S_3Veri = NULA(Bnc_MA, i&, Bnc_MA.Columns(z).ColumnName)
                Next
                Virt = ""
                Virs = ""
                For z = 0 To Bnc_MA.Columns.Count - 1
                    If Virs$ = "" Then
                        Virs = G(z).S_1Adi
                        Virt = transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                    Else
                        Virs &= ", " & G(z).S_1Adi
                        Virt &= ", " & transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                    End If
                Next
                Sorgu = ""
                Sorgu = "INSERT INTO " & YFd & "stkhdet ( "
                Sorgu &= " " & Virs
                Sorgu &= " )"
                Sorgu &= " Values ( "
                Sorgu &= " " & Virt
                Sorgu &= " )"
                If SQL_KOS(YBAG, Sorgu, False) Then
                End If
            Next
            Virs = ""
            ' Last comes the linked record's own stkhmas header, the row whose date placed it
            ' before the cutoff.
            Virs$ = Alan_Adlari(YBAG, YFd & "stkhmas")
            Sorgu = ""
            Sorgu = "SELECT " & Virs
            Sorgu &= " FROM " & EFd & "stkhmas"
            Sorgu &= " WHERE (a_tur = " & NULN(Ana_TH, Yaz1&, "i_tur") & ") AND (a_id = " & NULN(Ana_TH, Yaz1&, "i_id") & ")"
            Bnc_MA = SQL_TABLO(EBAG, Sorgu, "VERI", False, False, False)
            For i& = 0 To Bnc_MA.Rows.Count - 1
                Dim G(Bnc_MA.Columns.Count - 1) As Bilgi_D
                transfer.Temizle(G)
                For z = 0 To Bnc_MA.Columns.Count - 1
                    G(z).S_1Adi = Bnc_MA.Columns(z).ColumnName
                    G(z).S_2Tip = Bnc_MA.Columns(z).DataType.Name
                    G(z).S_3Veri = NULA(Bnc_MA, i&, Bnc_MA.Columns(z).ColumnName)
                Next
                Virt = ""
                Virs = ""
                For z = 0 To Bnc_MA.Columns.Count - 1
                    If Virs$ = "" Then
                        Virs = G(z).S_1Adi
                        Virt = transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                    Else
                        Virs &= ", " & G(z).S_1Adi
                        Virt &= ", " & transfer.Tip_Don(G(z).S_3Veri, G(z).S_2Tip)
                    End If
                Next
                Sorgu = ""
                Sorgu = "INSERT INTO " & YFd & "stkhmas ( "
                Sorgu &= " " & Virs
                Sorgu &= " )"
                Sorgu &= " Values ( "
                Sorgu &= " " & Virt
                Sorgu &= " )"
                ' After this insert, the loop moves on to the next link. That link is copied only
                ' if its i-side key has not been seen before.
                If SQL_KOS(YBAG, Sorgu, False) Then
                End If
            Next
        Next
    End Sub

End Class
