' Carries customer points, document notes and invoice-closing rows into the target database
' through YBAG. Customer points are carried in two stages: each customer's points before Dev_Tar
' are summed into one opening row, and the rows from Dev_Tar onward are copied unchanged. Notes
' and invoice-closing rows are only filtered by date and copied. Every copy follows the same
' pattern: a row's columns go into a Bilgi_D array, which is turned into an INSERT built as text
' and run with SQL_KOS on YBAG. The insert results are not acted on.
Imports eyaz.eyazdll4
Imports Bilgi_D = GALBEREX.transfer.Bilgi_Deger

Partial Public Class A_DEVIR
    Inherits Form

    ''' <summary>
    ''' Delegate types taking a target object and a string or Boolean value, and two that take only
    ''' a text.
    ''' </summary>
    Public Delegate Sub N_TextCallback(ByVal Ne As Object, ByVal Deger As String)
    Public Delegate Sub N_VisibleCall(ByVal Ne As Object, ByVal Deger As Boolean)
    Public Delegate Sub N_EnabledCall(ByVal Ne As Object, ByVal Deger As Boolean)
    Public Delegate Sub N_ChackedCall(ByVal Ne As Object, ByVal Deger As Boolean)
    Public Delegate Sub SetTextCallback(ByVal [text] As String)
    Public Delegate Sub SetTextCallback2(ByVal [text] As String)
    'PuanliCari
    Private Sub CariPuan_Aktar()
        ' ALNB holds the point-table column list for the first full select and the final copy; it
        ' is then reused as the joined column list of each insert.
        Dim ALNB As String = ""
        Dim DEGB As String = ""
        Dim TBL As New DataTable
        Dim ST As Integer = 0
        Dim SSY As Integer = 0
        Dim SQL As String = ""
        Dim B_kpuan As Double = 0.0
        Dim K_kpuan As Double = 0.0
        Dim H_kpuan As Double = 0.0
        Dim FARK As Double = 0.0
        Dim TBL_TARH As New DataTable
        ALNB = ""
        ALNB = Alan_Adlari(EBAG, YF & "puancari")
        SQL = ""
        SQL = "SELECT "
        SQL = SQL & " " & ALNB
        SQL = SQL & " FROM " & EF & "puancari"
        TBL = SQL_TABLO(EBAG, SQL, "VERI", False, False, False)

        ' When the source has no point rows, the method returns before creating any target table,
        ' so the psis table is not copied either.
        If TBL.Rows.Count = 0 Then
            Exit Sub
        End If

        SQL = ""
        ' Creates the four-column psis table in the target; its columns later decide what is
        ' selected from the source psis.
        SQL = "CREATE TABLE [" & YF & "psis] ("
        SQL = SQL & " [a_durum]     [float] NULL ,"
        SQL = SQL & " [a_puan]      [float] NULL ,"
        SQL = SQL & " [a_ytl]       [float] NULL , "
        SQL = SQL & " [a_puanyer]   [int] NULL "
        SQL = SQL & " ) ON [PRIMARY]"
        SQL_KOS(SQL, False)


        SQL = ""
        ' Creates the target point table; the clustered primary key on a_cid, a_tip and a_sira
        ' allows only one row per customer, type and sequence.
        SQL = "CREATE TABLE [" & YF & "puancari] ("
        SQL = SQL & " [a_cid] [int] NOT NULL ,"
        SQL = SQL & " [a_tip] [int] NOT NULL ,"
        SQL = SQL & " [a_sira] [int] NOT NULL ,"
        SQL = SQL & " [a_fattur] [int] NULL ,"
        SQL = SQL & " [a_fatid] [int] NULL ,"
        SQL = SQL & " [a_fattar] [datetime] NULL ,"
        SQL = SQL & " [a_fattutar] [float] NULL ,"
        SQL = SQL & " [a_fatodtur] [int] NULL ,"
        SQL = SQL & " [a_kpuan] [float] NULL ,"
        SQL = SQL & " [a_hpuan] [float] NULL ,"
        SQL = SQL & " [a_kytl] [float] NULL ,"
        SQL = SQL & " [a_hytl] [float] NULL ,"
        SQL = SQL & " a_bloke [int] NULL, "
        SQL = SQL & " CONSTRAINT [PK_" & YF & "puancari] PRIMARY KEY  CLUSTERED "
        SQL = SQL & " ("
        SQL = SQL & " [a_cid],"
        SQL = SQL & " [a_tip],"
        SQL = SQL & " [a_sira]"
        SQL = SQL & " )  ON [PRIMARY] "
        SQL = SQL & " ) ON [PRIMARY]"
        SQL_KOS(YBAG, SQL, False)

        ' One pass per distinct customer id in the source point table.
        SQL = ""
        SQL = "SELECT a_cid"
        SQL = SQL & " FROM " & EF & "puancari"
        SQL = SQL & " GROUP BY a_cid"
        TBL = SQL_TABLO(EBAG, SQL, "VERI", False, False, False)

        For SSY = 0 To TBL.Rows.Count - 1
            SQL = ""
            ' Type 1 rows add points to the balance: this sums their a_kpuan for invoices dated
            ' before Dev_Tar.
            SQL = SQL & " SELECT SUM(a_kpuan) AS kpuan"
            SQL = SQL & " FROM " & EF & "puancari"
            SQL = SQL & " WHERE (a_cid = " & NULN(TBL, SSY, "a_cid") & ") AND (a_tip = 1)"
            SQL = SQL & " AND (a_fattar < N'" & TTAR.TR2UK(Dev_Tar) & "')"
            TBL_TARH = SQL_TABLO(EBAG, SQL, "T", False, False, False)
            If TBL_TARH.Rows.Count > 0 Then
                B_kpuan = NULD(TBL_TARH, 0, "kpuan")
            Else
                B_kpuan = 0
            End If

            SQL = ""
            ' Type 2 rows are summed from a_hpuan, a different column from the other two types,
            ' before Dev_Tar.
            SQL = SQL & " SELECT SUM(a_hpuan) AS hpuan"
            SQL = SQL & " FROM " & EF & "puancari"
            SQL = SQL & " WHERE (a_cid = " & NULN(TBL, SSY, "a_cid") & ") AND (a_tip = 2)"
            SQL = SQL & " AND (a_fattar < N'" & TTAR.TR2UK(Dev_Tar) & "')"
            TBL_TARH = SQL_TABLO(EBAG, SQL, "T", False, False, False)
            If TBL.Rows.Count > 0 Then
                H_kpuan = NULD(TBL_TARH, 0, "hpuan")
            Else
                H_kpuan = 0
            End If

            SQL = ""
            ' Type 3 rows are summed from a_kpuan, like type 1, but they are subtracted from the
            ' balance below.
            SQL = SQL & " SELECT SUM(a_kpuan) AS kpuan"
            SQL = SQL & " FROM " & EF & "puancari"
            SQL = SQL & " WHERE (a_cid = " & NULN(TBL, SSY, "a_cid") & ") AND (a_tip = 3)"
            SQL = SQL & " AND (a_fattar < N'" & TTAR.TR2UK(Dev_Tar) & "')"
            TBL_TARH = SQL_TABLO(EBAG, SQL, "T", False, False, False)
            If TBL_TARH.Rows.Count > 0 Then
                K_kpuan = NULD(TBL_TARH, 0, "kpuan")
            Else
                K_kpuan = 0
            End If

            ' The opening balance is type 1 minus types 2 and 3, for example 500 - (120 + 80) =
            ' 300. A balance of zero writes no row.
            FARK = B_kpuan - (H_kpuan + K_kpuan)
            If FARK <> 0 Then
                SQL = ""
                ' The opening row is written as type 1, sequence 0, dated KUL.btar, and only
                ' a_kpuan is filled, so the other columns stay NULL.
                SQL = "INSERT INTO " & KUL.tfrm & "puancari"
                SQL = SQL & " (a_cid, a_tip, a_sira, a_fattar, a_kpuan) "
                SQL = SQL & " Select "
                SQL = SQL & " " & NULN(TBL, SSY, "a_cid") & " as a_cid,"
                SQL = SQL & "  1 as a_tip,"
                SQL = SQL & "  0 as a_sira,"
                SQL = SQL & " N'" & TTAR.TR2UK(KUL.btar) & "' as a_fattar,"
                SQL = SQL & " " & FARK & " as a_kpuan;"
                SQL_KOS(YBAG, SQL, False)
            End If
        Next


        ' Second stage: every point row dated on or after Dev_Tar is copied with all the columns
        ' in ALNB.
        SQL = ""
        SQL = "SELECT "
        SQL = SQL & " " & ALNB
        SQL = SQL & " FROM " & EF & "puancari"
        SQL = SQL & " WHERE "
        SQL = SQL & " (a_fattar >= N'" & TTAR.TR2UK(Dev_Tar) & "')"
        TBL = SQL_TABLO(EBAG, SQL, "VERI", False, False, False)
        For SSY = 0 To TBL.Rows.Count - 1
            ' The counter is zero-based, so the last row shows as one less than the total.
            SetText2("Cari Puan Devri 2/2 :" & SSY & "/" & TBL.Rows.Count)
            Dim GNLC(TBL.Columns.Count - 1) As Bilgi_D
            transfer.Temizle(GNLC)
            For ST = 0 To TBL.Columns.Count - 1
                GNLC(ST).S_1Adi = TBL.Columns(ST).ColumnName
                GNLC(ST).S_2Tip = TBL.Columns(ST).DataType.Name
                GNLC(ST).S_3Veri = NULA(TBL, SSY, TBL.Columns(ST).ColumnName)
            Next

            DEGB = ""
            ALNB = ""

            ' Joins the names and values in column order, with the first column written without a
            ' leading comma.
            For ST = 0 To TBL.Columns.Count - 1
                If ALNB = "" Then
                    ALNB = GNLC(ST).S_1Adi
                    DEGB = transfer.Tip_Don(GNLC(ST).S_3Veri, GNLC(ST).S_2Tip)
                Else
                    ALNB = ALNB & ", " & GNLC(ST).S_1Adi
                    DEGB = DEGB & ", " & transfer.Tip_Don(GNLC(ST).S_3Veri, GNLC(ST).S_2Tip)
                End If
            Next
            SQL = ""
            SQL = "INSERT INTO " & YF & "puancari ( "
            SQL = SQL & " " & ALNB
            SQL = SQL & " )"
            SQL = SQL & " Values ( "
            SQL = SQL & " " & DEGB
            SQL = SQL & " )"
            If SQL_KOS(YBAG, SQL, False) Then
            Else
            End If
        Next

        'Sis
        ALNB = ""
        ' The psis column list is read from the target table created above, through YBAG.
        ALNB = Alan_Adlari(YBAG, YF & "psis")
        SQL = "SELECT "
        SQL = SQL & " " & ALNB
        SQL = SQL & " FROM " & EF & "psis"

        TBL = SQL_TABLO(EBAG, SQL, "VERI", False, False, False)

        ' Every psis row is copied without any date filter.
        For SSY = 0 To TBL.Rows.Count - 1
            Dim GNLC(TBL.Columns.Count - 1) As Bilgi_D
            transfer.Temizle(GNLC)
            For ST = 0 To TBL.Columns.Count - 1
                GNLC(ST).S_1Adi = TBL.Columns(ST).ColumnName
                GNLC(ST).S_2Tip = TBL.Columns(ST).DataType.Name
                GNLC(ST).S_3Veri = NULA(TBL, SSY, TBL.Columns(ST).ColumnName)
            Next

            DEGB = ""
            ALNB = ""

            For ST = 0 To TBL.Columns.Count - 1
                If ALNB = "" Then
                    ALNB = GNLC(ST).S_1Adi
                    DEGB = transfer.Tip_Don(GNLC(ST).S_3Veri, GNLC(ST).S_2Tip)
                Else
                    ALNB = ALNB & ", " & GNLC(ST).S_1Adi
                    DEGB = DEGB & ", " & transfer.Tip_Don(GNLC(ST).S_3Veri, GNLC(ST).S_2Tip)
                End If
            Next
            SQL = ""
            SQL = "INSERT INTO " & YF & "psis ( "
            SQL = SQL & " " & ALNB
            SQL = SQL & " )"
            SQL = SQL & " Values ( "
            SQL = SQL & " " & DEGB
            SQL = SQL & " )"
            If SQL_KOS(YBAG, SQL, False) Then
            Else
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies notes attached to stock movements, orders and offers whose header is dated on or
    ''' after Dev_Tar, in three separate passes.
    ''' </summary>
    Private Sub EkNotlar_Devir()
        Dim ALNB As String = ""
        Dim DEGB As String = ""
        Dim TBL As New DataTable
        Dim ST As Integer = 0
        Dim SSY As Integer = 0
        Dim SQL As String = ""
        Dim B_kpuan As Double = 0.0
        Dim K_kpuan As Double = 0.0
        Dim H_kpuan As Double = 0.0
        Dim FARK As Double = 0.0
        Dim TBL_TARH As New DataTable
        ALNB = ""
        ALNB = Alan_Adlari(EBAG, YFd & "nots")

        SQL = ""
        ' Only the four columns a_tur, a_id, a_not and a_uyar are selected, so only these are
        ' inserted.
        SQL = "SELECT     Nots.a_tur, Nots.a_id, Nots.a_not, Nots.a_uyar"
        SQL = SQL & " FROM  " & EFd & "nots AS Nots INNER JOIN"
        ' The inner join keeps only notes whose a_tur and a_id match a stock movement header, and
        ' the date filter applies to that header.
        SQL = SQL & " " & EFd & "stkhmas AS StkhMas ON Nots.a_tur = StkhMas.a_tur AND Nots.a_id = StkhMas.a_id"
        SQL = SQL & " WHERE     (StkhMas.a_tarih >= N'" & TTAR.TR2UK(Dev_Tar) & "')"

        TBL = SQL_TABLO(EBAG, SQL, "VERI", False, False, False)

        For SSY = 0 To TBL.Rows.Count - 1
            SetText2("Ek Notlar Devri 1/3 :" & SSY & "/" & TBL.Rows.Count)
            Dim GNLC(TBL.Columns.Count - 1) As Bilgi_D
            transfer.Temizle(GNLC)
            For ST = 0 To TBL.Columns.Count - 1
                GNLC(ST).S_1Adi = TBL.Columns(ST).ColumnName
                GNLC(ST).S_2Tip = TBL.Columns(ST).DataType.Name
                GNLC(ST).S_3Veri = NULA(TBL, SSY, TBL.Columns(ST).ColumnName)
            Next

            DEGB = ""
            ALNB = ""

            For ST = 0 To TBL.Columns.Count - 1
                If ALNB = "" Then
                    ALNB = GNLC(ST).S_1Adi
                    DEGB = transfer.Tip_Don(GNLC(ST).S_3Veri, GNLC(ST).S_2Tip)
                Else
                    ALNB = ALNB & ", " & GNLC(ST).S_1Adi
                    DEGB = DEGB & ", " & transfer.Tip_Don(GNLC(ST).S_3Veri, GNLC(ST).S_2Tip)
                End If
            Next
            SQL = ""
            SQL = "INSERT INTO " & YFd & "nots ( "
            SQL = SQL & " " & ALNB
            SQL = SQL & " )"
            SQL = SQL & " Values ( "
            SQL = SQL & " " & DEGB
            SQL = SQL & " )"
            If SQL_KOS(YBAG, SQL, False) Then
            Else
            End If
        Next

        ALNB = ""
        ALNB = Alan_Adlari(EBAG, YFd & "nots")

        SQL = ""
        SQL = "SELECT     Nots.a_tur, Nots.a_id, Nots.a_not, Nots.a_uyar"
        SQL = SQL & " FROM  " & EFd & "nots AS Nots INNER JOIN"
        ' The same join against the order headers; the alias StkhMas is reused for sipmas.
        SQL = SQL & " " & EFd & "sipmas AS StkhMas ON Nots.a_tur = StkhMas.a_tur AND Nots.a_id = StkhMas.a_id"
        SQL = SQL & " WHERE     (StkhMas.a_tarih >= N'" & TTAR.TR2UK(Dev_Tar) & "')"
        TBL = SQL_TABLO(EBAG, SQL, "VERI", False, False, False)

        For SSY = 0 To TBL.Rows.Count - 1
            SetText2("Ek Notlar Devri 2/3 :" & SSY & "/" & TBL.Rows.Count)
            Dim GNLC(TBL.Columns.Count - 1) As Bilgi_D
            transfer.Temizle(GNLC)
            For ST = 0 To TBL.Columns.Count - 1
                GNLC(ST).S_1Adi = TBL.Columns(ST).ColumnName
                GNLC(ST).S_2Tip = TBL.Columns(ST).DataType.Name
                GNLC(ST).S_3Veri = NULA(TBL, SSY, TBL.Columns(ST).ColumnName)
            Next

            DEGB = ""
            ALNB = ""

            For ST = 0 To TBL.Columns.Count - 1
                If ALNB = "" Then
                    ALNB = GNLC(ST).S_1Adi
                    DEGB = transfer.Tip_Don(GNLC(ST).S_3Veri, GNLC(ST).S_2Tip)
                Else
                    ALNB = ALNB & ", " & GNLC(ST).S_1Adi
                    DEGB = DEGB & ", " & transfer.Tip_Don(GNLC(ST).S_3Veri, GNLC(ST).S_2Tip)
                End If
            Next
            SQL = ""
            SQL = "INSERT INTO " & YFd & "nots ( "
            SQL = SQL & " " & ALNB
            SQL = SQL & " )"
            SQL = SQL & " Values ( "
            SQL = SQL & " " & DEGB
            SQL = SQL & " )"
            If SQL_KOS(YBAG, SQL, False) Then
            Else
            End If
        Next


        ALNB = ""
        ALNB = Alan_Adlari(EBAG, YFd & "nots")
        SQL = ""
        SQL = "SELECT     Nots.a_tur, Nots.a_id, Nots.a_not, Nots.a_uyar"
        SQL = SQL & " FROM  " & EFd & "nots AS Nots INNER JOIN"
        ' The third pass joins the offer headers, whose name takes the EF prefix instead of EFd. A
        ' note whose keys match headers in more than one of the three tables is selected in each
        ' matching pass.
        SQL = SQL & " " & EF & "Teklifmas AS StkhMas ON Nots.a_tur = StkhMas.a_tur AND Nots.a_id = StkhMas.a_id"
        SQL = SQL & " WHERE     (StkhMas.a_tarih >= N'" & TTAR.TR2UK(Dev_Tar) & "')"
        TBL = SQL_TABLO(EBAG, SQL, "VERI", False, False, False)

        For SSY = 0 To TBL.Rows.Count - 1
            SetText2("Ek Notlar Devri 3/3 :" & SSY & "/" & TBL.Rows.Count)
            Dim GNLC(TBL.Columns.Count - 1) As Bilgi_D
            transfer.Temizle(GNLC)
            For ST = 0 To TBL.Columns.Count - 1
                GNLC(ST).S_1Adi = TBL.Columns(ST).ColumnName
                GNLC(ST).S_2Tip = TBL.Columns(ST).DataType.Name
                GNLC(ST).S_3Veri = NULA(TBL, SSY, TBL.Columns(ST).ColumnName)
            Next

            DEGB = ""
            ALNB = ""

            For ST = 0 To TBL.Columns.Count - 1
                If ALNB = "" Then
                    ALNB = GNLC(ST).S_1Adi
                    DEGB = transfer.Tip_Don(GNLC(ST).S_3Veri, GNLC(ST).S_2Tip)
                Else
                    ALNB = ALNB & ", " & GNLC(ST).S_1Adi
                    DEGB = DEGB & ", " & transfer.Tip_Don(GNLC(ST).S_3Veri, GNLC(ST).S_2Tip)
                End If
            Next
            SQL = ""
            SQL = "INSERT INTO " & YFd & "nots ( "
            SQL = SQL & " " & ALNB
            SQL = SQL & " )"
            SQL = SQL & " Values ( "
            SQL = SQL & " " & DEGB
            SQL = SQL & " )"
            If SQL_KOS(YBAG, SQL, False) Then
            Else
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies every invoice-closing row dated on or after Dev_Tar, with the column list returned by
    ''' Alan_Adlari.
    ''' </summary>
    Private Sub FaturaKapat_Devir()
        Dim ALNB As String = ""
        Dim DEGB As String = ""
        Dim TBL As New DataTable
        Dim ST As Integer = 0
        Dim SSY As Integer = 0
        Dim SQL As String = ""
        Dim B_kpuan As Double = 0.0
        Dim K_kpuan As Double = 0.0
        Dim H_kpuan As Double = 0.0
        Dim FARK As Double = 0.0
        Dim TBL_TARH As New DataTable
        ALNB = ""
        ALNB = Alan_Adlari(EBAG, YFd & "faturakapat")
        SQL = ""
        SQL = "SELECT "
        SQL = SQL & " " & ALNB
        SQL = SQL & " FROM " & EFd & "faturakapat"
        SQL = SQL & " WHERE "
        ' Filters on the row's own a_tarih, which is compared as the string from TTAR.TR2UK.
        SQL = SQL & " (a_tarih >= N'" & TTAR.TR2UK(Dev_Tar) & "')"
        TBL = SQL_TABLO(EBAG, SQL, "VERI", False, False, False)
        For SSY = 0 To TBL.Rows.Count - 1
            SetText2("Fatura Kapat Devri  :" & SSY & "/" & TBL.Rows.Count)
            Dim GNLC(TBL.Columns.Count - 1) As Bilgi_D
            transfer.Temizle(GNLC)
            For ST = 0 To TBL.Columns.Count - 1
                GNLC(ST).S_1Adi = TBL.Columns(ST).ColumnName
                GNLC(ST).S_2Tip = TBL.Columns(ST).DataType.Name
                GNLC(ST).S_3Veri = NULA(TBL, SSY, TBL.Columns(ST).ColumnName)
            Next

            DEGB = ""
            ALNB = ""

            For ST = 0 To TBL.Columns.Count - 1
                If ALNB = "" Then
                    ALNB = GNLC(ST).S_1Adi
                    DEGB = transfer.Tip_Don(GNLC(ST).S_3Veri, GNLC(ST).S_2Tip)
                Else
                    ALNB = ALNB & ", " & GNLC(ST).S_1Adi
                    DEGB = DEGB & ", " & transfer.Tip_Don(GNLC(ST).S_3Veri, GNLC(ST).S_2Tip)
                End If
            Next
            SQL = ""
            SQL = "INSERT INTO " & YFd & "faturakapat ( "
            SQL = SQL & " " & ALNB
            SQL = SQL & " )"
            SQL = SQL & " Values ( "
            SQL = SQL & " " & DEGB
            SQL = SQL & " )"
            ' Failed inserts are passed over, and the loop goes on with the next row.
            If SQL_KOS(YBAG, SQL, False) Then
            Else
            End If
        Next
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As System.EventArgs) Handles PictureBox1.Click
        Dim SEC As String = ""
        Dim TBL As New DataTable
        Dim SSY As Integer = 0
    End Sub
End Class
