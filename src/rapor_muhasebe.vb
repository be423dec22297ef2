' Builds this form's account balance reports: a balance listing by account class, account group or
' chart level, a monthly account status, and two ledger listings, one of which adds opening
' balances. Button1_Click reads the report type chosen in ComboBox4. It either hands off to Mizan
' or builds the data itself, and each path ends by passing a DataTable and a .frx layout name to a
' new FR_Goster window. Figures are sums of a_borc and a_alacak from the period tables (KUL.tper
' prefix), tied to chart accounts in the firm tables (KUL.tfrm prefix) and usually limited to the
' dates in Ttextbox1 and Ttextbox2. Several reports first delete the current user's rows from a
' scratch table and then stage new rows there. The in-memory balance listing is shared through the
' DT_MIZ field, which MIZAN_HAZIRLA2 fills and eski_mizan then filters.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports System.Data.SqlClient
Imports eyaz.eyazdll4

''' <summary>
''' Report criteria form. Controls hold the date range (Ttextbox1/Ttextbox2), the account code range
''' (HL_LISTE1/HL_LISTE2), the report type (ComboBox4), the level or grouping (ComboBox5), the sort
''' order (ComboBox2) and the movement and balance check boxes.
''' </summary>
Public Class rapor_muhasebe

    Public r_dosya As String
    ''' <summary>
    ''' kriter rebuilds these string fields on every Button1 click. kasa is a complete WHERE
    ''' condition. b_a, b_atop, hareket and seviye are either empty or start with AND, so they can
    ''' be appended directly after it.
    ''' </summary>
    Public b_a As String
    Public b_atop As String
    Public tar As String
    Public kasa As String
    Public hareket As String
    Public seviye As String

    ''' <summary>
    ''' Holds the balance listing built by MIZAN_HAZIRLA2. Its columns come from the SELECT in that
    ''' method, and eski_mizan reads it right after calling that method.
    ''' </summary>
    Public DT_MIZ As New DataTable

    ''' <summary>
    ''' Doubles every single quote so a value can sit inside an N'...' literal in the concatenated
    ''' SQL; for example O'Brien becomes O''Brien. A Nothing value is returned as an empty string,
    ''' so callers never concatenate Nothing.
    ''' </summary>
    Private Shared Function SqlMetni(ByVal deger As String) As String
        If deger Is Nothing Then Return ""
        Return deger.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Builds the balance listing in the g_mizan table, keyed by a_user = Val(UKOD), in three
    ''' passes. First it deletes and re-copies the user's chart rows. Then it fills each 'T' row
    ''' from mizdet sums within BTAR..STAR. Finally it fills each 'A' row by summing the 'T' rows
    ''' whose code starts with its code and a dot. The passes must run in this order because the 'A'
    ''' pass reads figures that the 'T' pass wrote.
    ''' </summary>
    Public Sub MIZAN_HAZIRLA(ByVal UKOD As String, ByVal BTAR As String, ByVal STAR As String, ByVal BHES As String, ByVal SHES As String, ByVal HAREKET_GOREN As Boolean, ByVal SEVIYE_NO As Int64)

        Dim DT, DTBEL As DataTable

        Dim str, KartSQL As String
        FARE(Me, 1)

        str = ""
        ' Clears only this user's rows, so runs by different users do not overwrite each other.
        ' Without this step, the INSERT below would duplicate every account on each run.
        str = "DELETE FROM " & KUL.tfrm & "g_mizan"
        str = str & " WHERE (a_user = " & Val(UKOD) & ")"
        SQL_KOS(str, False)


        ' The range applies only when both bounds are given; otherwise every account with a code
        ' is taken. BETWEEN compares code text, so '120' to '129' also includes sub-codes such as
        ' '120.01', which sort between those bounds.
        If BHES <> "" And SHES <> "" Then
            KartSQL = " (NOT (a_kod IS NULL) AND a_kod BETWEEN N'" & SqlMetni(BHES) & "' AND N'" & SqlMetni(SHES) & "')"
        Else
            KartSQL = " (NOT (a_kod IS NULL))"
        End If


        str = ""
        ' Copies the chosen chart accounts into the scratch table with the user key attached.
        ' Money columns are left for the UPDATE statements below to fill.
        str = "INSERT INTO " & KUL.tfrm & "g_mizan"
        str = str & " (a_id, a_kod, a_adi, a_user, a_tur, a_seviye)"
        str = str & " SELECT a_id, a_kod, a_adi, " & Val(UKOD) & ", a_tur, a_seviye"
        str = str & " FROM " & KUL.tfrm & "muhpln"
        str = str & " WHERE (" & KartSQL & ")"

        ' The 'T' pass runs only when the copy succeeded. The 'A' pass further down runs in either
        ' case.
        If SQL_KOS(str, False) = True Then
            Dim i As Int64

            str = ""
            ' Reads this user's 'T' rows in code order, one query per account. DT is reused
            ' afterwards for the 'A' rows.
            str = "Select a_id, a_kod"
            str = str & " FROM " & KUL.tfrm & "g_mizan"
            str = str & " Where a_user = " & Val(UKOD) & " AND a_tur = N'T'"
            str = str & " ORDER BY a_kod"
            DT = SQL_TABLO(str, "T", False, False, False)

            If DT.Rows.Count > 0 Then

                For i = 0 To DT.Rows.Count - 1

                    str = ""
                    ' mizdet.a_kod holds the muhpln a_id (the joins elsewhere in this form use
                    ' MuhPln.a_id = MizDet.a_kod), so the filter below matches on a_id, not on the
                    ' text code. The sums are rounded to 2 decimals in SQL.
                    str = "SELECT ROUND(SUM(a_borc),2) AS bborc, ROUND(SUM(a_alacak),2) AS balacak"
                    str = str & " FROM " & KUL.tper & "mizdet"
                    str = str & " WHERE (a_kod = " & NULN(DT, i, "a_id") & ") "
                    str = str & " AND (a_tarih BETWEEN N'" & SqlMetni(TTAR.TR2UK(BTAR)) & "' AND N'" & SqlMetni(TTAR.TR2UK(STAR)) & "')"
                    DTBEL = SQL_TABLO(str, "T", False, False, False)

                    If DTBEL.Rows.Count > 0 Then

                        Dim bdevirborc As Double = 0
                        Dim bdevialacak As Double = 0

                        ' Puts the net figure on one side only. For example, bborc 1500 and
                        ' balacak 400 give a_bborc 1100 and a_balacak 0. The reverse case gives
                        ' only a_balacak, and equal sums give zero on both sides.
                        If NULD(DTBEL, 0, "bborc") > NULD(DTBEL, 0, "balacak") Then
                            bdevirborc = NULD(DTBEL, 0, "bborc") - NULD(DTBEL, 0, "balacak")
                            bdevialacak = 0
                        End If

                        If NULD(DTBEL, 0, "balacak") > NULD(DTBEL, 0, "bborc") Then
                            bdevialacak = NULD(DTBEL, 0, "balacak") - NULD(DTBEL, 0, "bborc")
                            bdevirborc = 0
                        End If

                        If NULD(DTBEL, 0, "balacak") = NULD(DTBEL, 0, "bborc") Then
                            bdevialacak = 0
                            bdevirborc = 0
                        End If

                        str = ""
                        str = "Update " & KUL.tfrm & "g_mizan"
                        str = str & " SET "
                        ' The raw period sums go to a_borc/a_alacak and the one-sided net goes to
                        ' a_bborc/a_balacak. The WHERE clause repeats the user key so other users'
                        ' copies of the same account are left untouched.
                        str = str & " a_borc = " & NULD(DTBEL, 0, "bborc") & ","
                        str = str & " a_alacak = " & NULD(DTBEL, 0, "balacak") & ","
                        str = str & " a_bborc = " & kurus(bdevirborc, 2) & ","
                        str = str & " a_balacak = " & kurus(bdevialacak, 2) & ""
                        str = str & " WHERE a_id = " & NULN(DT, i, "a_id") & " AND a_user =" & Val(UKOD) & ""

                        If SQL_KOS(str, False) = True Then

                        End If

                    End If

                Next i

            End If

        End If


        str = ""
        ' Takes the 'A' rows deepest level first. The sums below read only 'T' rows, so this order
        ' does not change any result.
        str = "SELECT     a_user, a_id, a_kod, a_tur, a_seviye"
        str = str & " FROM " & KUL.tfrm & "g_mizan"
        str = str & " WHERE (a_user = " & Val(UKOD) & ") AND (a_tur = N'A')"
        str = str & " ORDER BY a_seviye DESC"
        DT = SQL_TABLO(str, "T", False, False, False)

        Dim x As Int64

        For x = 0 To DT.Rows.Count - 1

            Dim toptborc As Double = 0
            Dim topalacak As Double = 0

            str = "SELECT  ROUND(SUM(a_borc),2) AS bborc, ROUND(SUM(a_alacak),2) AS balacak"
            str = str & " FROM " & KUL.tfrm & "g_mizan"
            ' The dot after the code limits matches to sub-codes. For code '120' this matches
            ' '120.01' and '120.01.005' but not '1200'. Only 'T' rows are summed, so an 'A' row
            ' never counts another 'A' row's totals.
            str = str & " WHERE (a_user = " & Val(UKOD) & ") AND (a_kod LIKE N'" & SqlMetni(NULA(DT, x, "a_kod")) & ".%') AND (a_tur = N'T')"
            DTBEL = SQL_TABLO(str, "T", False, False, False)

            toptborc = NULD(DTBEL, 0, "bborc")
            topalacak = NULD(DTBEL, 0, "balacak")

            Dim bdevirborc As Double = 0
            Dim bdevialacak As Double = 0

            ' Same one-sided split as for the 'T' rows. For example, children summing to borc 300
            ' and alacak 900 give a_bborc 0 and a_balacak 600.
            If toptborc > topalacak Then
                bdevirborc = toptborc - topalacak
                bdevialacak = 0
            End If

            If topalacak > toptborc Then
                bdevirborc = 0
                bdevialacak = topalacak - toptborc
            End If

            If topalacak = toptborc Then
                bdevirborc = 0
                bdevialacak = 0
            End If

            str = ""
            str = "Update " & KUL.tfrm & "g_mizan"
            str = str & " SET  "
            ' Parent totals are written back to the parent row and passed through kurus(…, 2) like
            ' the net figures.
            str = str & " a_borc = " & kurus(toptborc, 2) & ", "
            str = str & " a_alacak = " & kurus(topalacak, 2) & ", "
            str = str & " a_bborc = " & kurus(bdevirborc, 2) & ", "
            str = str & " a_balacak = " & kurus(bdevialacak, 2) & ""
            str = str & " WHERE  (a_id = " & NULN(DT, x, "a_id") & ") AND (a_user = " & Val(UKOD) & ")"

            SQL_KOS(str, False)
        Next x

        ' When only accounts with movement are wanted, this drops rows whose period borc and
        ' alacak are both zero. It runs after the 'A' pass, so parents of removed children are
        ' checked on their own totals.
        If HAREKET_GOREN = True Then
            str = ""
            str = "DELETE FROM " & KUL.tfrm & "g_mizan"
            str = str & " WHERE (a_user = " & Val(UKOD) & ") AND (a_borc = 0) AND (a_alacak = 0)"
            SQL_KOS(str, False)
        End If

    End Sub

    ''' <summary>
    ''' Builds the balance listing in memory in DT_MIZ instead of g_mizan. It fills 'T' rows from
    ''' mizdet sums within BTAR..STAR and stamps grand totals of the 'T' rows on every row. It then
    ''' fills each 'A' row from the 'T' rows below it in the code tree. All counters are Double and
    ''' are reset before each loop that uses them.
    ''' </summary>
    Public Sub MIZAN_HAZIRLA2(ByVal UKOD As String, ByVal BTAR As String, ByVal STAR As String, ByVal BHES As String, ByVal SHES As String, ByVal HAREKET_GOREN As Boolean, ByVal SEVIYE_NO As Int64)

        Dim str, KartSQL As String
        Dim devirborc As Double = 0
        Dim devialacak As Double = 0
        Dim borc1 As Double = 0
        Dim alacak1 As Double = 0
        Dim i, x As Int64

        Dim tborc As Double = 0
        Dim talacak As Double = 0
        Dim tbborc As Double = 0
        Dim tbalacak As Double = 0

        Dim HESapDT() As DataRow

        FARE(Me, 1)

        ' Same optional code range as in MIZAN_HAZIRLA: both bounds must be filled for BETWEEN to
        ' apply.
        If BHES <> "" And SHES <> "" Then
            KartSQL = " (NOT (a_kod IS NULL) AND a_kod BETWEEN N'" & SqlMetni(BHES) & "' AND N'" & SqlMetni(SHES) & "')"
        Else
            KartSQL = " (NOT (a_kod IS NULL))"
        End If

        ' Besides the chart columns, the query adds zero-valued money columns and the grand-total
        ' columns T_BORC, T_ALACAK, BK_BORC and BK_ALACAK. It also adds firma, itar and star
        ' literals, which carry the firm name and the date texts into the report. The loops below
        ' fill all of these columns in memory.
        str = "SELECT a_id, a_kod, a_adi, 0.00 As a_borc, 0.00 As a_alacak, 0.00 As a_bborc, 0.00 As a_balacak, a_tur, a_seviye, 1 As a_user, "

        str = str & " N'" & SqlMetni(KUL.FIRAD) & "' as firma, N'" & SqlMetni(Ttextbox1.TextBox1.Text) & "' as itar, N'" & SqlMetni(Ttextbox2.TextBox1.Text) & "' as star, "
        str = str & " 0.00 As T_BORC, "
        str = str & " 0.00 As T_ALACAK , "
        str = str & " 0.00 As BK_BORC, "
        str = str & " 0.00 As BK_ALACAK "

        str = str & " FROM " & KUL.tfrm & "muhpln"
        str = str & " WHERE (" & KartSQL & ")"
        str = str & " ORDER BY a_kod"

        ' Replaces whatever DT_MIZ held before with a fresh table in code order.
        DT_MIZ = SQL_TABLO_2005(B_SQL, str, "T", True, True, True, True)

        If DT_MIZ.Rows.Count <> 0 Then
            If DT_MIZ.Rows.Count > 0 Then

                For i = 0 To DT_MIZ.Rows.Count - 1

                    ' Only 'T' rows get their own mizdet sums; 'A' rows stay at zero until the
                    ' last loop below.
                    If NULA(DT_MIZ, i, "a_tur") = "T" Then
                        str = ""
                        str = "SELECT ROUND(SUM(a_borc),2) AS bborc, ROUND(SUM(a_alacak),2) AS balacak"
                        str = str & " FROM " & KUL.tper & "mizdet"
                        str = str & " WHERE (a_kod = " & NULN(DT_MIZ, i, "a_id") & ") "
                        str = str & " AND (a_tarih BETWEEN N'" & SqlMetni(TTAR.TR2UK(BTAR)) & "' AND N'" & SqlMetni(TTAR.TR2UK(STAR)) & "')"
                        Dim DT As DataTable = SQL_TABLO(str, "T", False, False, False)

                        If DT.Rows.Count > 0 Then

                            devirborc = 0
                            devialacak = 0

                            ' Net split as in MIZAN_HAZIRLA. For example, bborc 250 and balacak
                            ' 250 give zero on both net sides, while the raw 250/250 is still
                            ' written to a_borc/a_alacak.
                            If NULD(DT, 0, "bborc") > NULD(DT, 0, "balacak") Then
                                devirborc = NULD(DT, 0, "bborc") - NULD(DT, 0, "balacak")
                                devialacak = 0
                            End If

                            If NULD(DT, 0, "balacak") > NULD(DT, 0, "bborc") Then
                                devialacak = NULD(DT, 0, "balacak") - NULD(DT, 0, "bborc")
                                devirborc = 0
                            End If

                            If NULD(DT, 0, "balacak") = NULD(DT, 0, "bborc") Then
                                devialacak = 0
                                devirborc = 0
                            End If

                            DT_MIZ.Rows(i).Item("a_borc") = (NULD(DT, 0, "bborc"))
                            DT_MIZ.Rows(i).Item("a_alacak") = (NULD(DT, 0, "balacak"))
                            DT_MIZ.Rows(i).Item("a_bborc") = (kurus(devirborc, 2))
                            DT_MIZ.Rows(i).Item("a_balacak") = (kurus(devialacak, 2))

                        End If
                    End If


                Next i

            End If
        End If


        ' Grand totals count 'T' rows only, so parent rows, which repeat their children's amounts,
        ' are not counted twice.
        tborc = 0
        talacak = 0
        tbborc = 0
        tbalacak = 0

        For i = 0 To DT_MIZ.Rows.Count - 1

            If NULA(DT_MIZ, i, "a_tur") = "T" Then

                tborc = tborc + NULD(DT_MIZ, i, "a_borc")
                talacak = talacak + NULD(DT_MIZ, i, "a_alacak")

                tbborc = tbborc + NULD(DT_MIZ, i, "a_bborc")
                tbalacak = tbalacak + NULD(DT_MIZ, i, "a_balacak")

            End If
        Next


        For i = 0 To DT_MIZ.Rows.Count - 1

            ' Every row carries the same four grand totals, so a report can print them from any
            ' row.
            DT_MIZ.Rows(i).Item("T_BORC") = kurus(tborc, 2)
            DT_MIZ.Rows(i).Item("T_ALACAK") = kurus(talacak, 2)
            DT_MIZ.Rows(i).Item("BK_BORC") = kurus(tbborc, 2)
            DT_MIZ.Rows(i).Item("BK_ALACAK") = kurus(tbalacak, 2)

        Next


        For i = 0 To DT_MIZ.Rows.Count - 1

            ' Reset per row so each 'A' row starts from zero and no sum carries over from the
            ' previous parent.
            borc1 = 0
            alacak1 = 0
            devirborc = 0
            devialacak = 0

            If NULA(DT_MIZ, i, "a_tur") = "A" Then

                ' DataTable.Select with LIKE 'code.%' picks the 'T' rows under this parent, using
                ' the same dot rule as the SQL in MIZAN_HAZIRLA. The 'T' rows were filled in the
                ' first loop, so their amounts are final here.
                HESapDT = DT_MIZ.Select("a_kod Like '" & NULA(DT_MIZ, i, "a_kod") & ".%' AND a_tur = 'T'")

                For x = 0 To HESapDT.Length - 1

                    ' A parent's net side is the sum of its children's net sides, not a fresh
                    ' netting. Children at +100 borc and +40 alacak net give a_bborc 100 and
                    ' a_balacak 40, not a single 60.
                    borc1 = borc1 + kurus(CDbl(HESapDT(x)("a_borc")), 2)
                    alacak1 = alacak1 + kurus(CDbl(HESapDT(x)("a_alacak")), 2)
                    devirborc = devirborc + kurus(CDbl(HESapDT(x)("a_bborc")), 2)
                    devialacak = devialacak + kurus(CDbl(HESapDT(x)("a_balacak")), 2)

                Next

                DT_MIZ.Rows(i).Item("a_borc") = kurus(borc1, 2)
                DT_MIZ.Rows(i).Item("a_alacak") = kurus(alacak1, 2)
                DT_MIZ.Rows(i).Item("a_bborc") = kurus(devirborc, 2)
                DT_MIZ.Rows(i).Item("a_balacak") = kurus(devialacak, 2)

            End If

        Next

    End Sub

    ''' <summary>
    ''' Balance listing chosen by ComboBox5. A value of -2 totals per account class (muhsinif) and
    ''' -1 per account group (muhgrup); any other value goes to the chart-based listing in
    ''' eski_mizan.
    ''' </summary>
    Private Sub Mizan()
        Dim str As String
        Dim DT1, DT As New DataTable
        Dim fark As Double
        Dim i, x As Int32

        FARE(Me, 1)


        ' SelectedValue is the a_id column bound in seviye_yukle, so the fixed entries arrive as
        ' -2 and -1.
        Dim HESapGrubuID As Double = Val(ComboBox5.SelectedValue)


        If HESapGrubuID = -2 Then
            Dim ToplamBorc, ToplamAlacak As Double
            Dim DevirBorc, DevirAlacak As Double


            str = ""
            ' One output row per class. The money columns start at 0.00 and are overwritten below,
            ' and firma, itar and star feed the report header.
            str = "SELECT a_kod, a_adi, 0.00 AS a_borc, 0.00 AS a_alacak, 0.00 AS a_bborc, 0.00 AS a_balacak,"
            str = str & " N'" & SqlMetni(KUL.FIRAD) & "' as firma, N'" & SqlMetni(Ttextbox1.TextBox1.Text) & "' as itar, N'" & SqlMetni(Ttextbox2.TextBox1.Text) & "' as star"
            str = str & " FROM " & KUL.tfrm & "muhsinif"
            DT1 = SQL_TABLO(str, "T", False, False, False)

            For i = 0 To DT1.Rows.Count - 1

                str = ""
                ' Sums per posting account in the class within the date range. The INNER JOIN
                ' means classes with no lines in the range keep their zero starting values.
                str = "SELECT MizDet.a_kod, SUM(MizDet.a_borc) AS TopBorc, SUM(MizDet.a_alacak) AS TopAlacak"
                str = str & " FROM " & KUL.tfrm & "muhpln AS MuhPln INNER JOIN"
                str = str & " " & KUL.tper & "mizdet AS MizDet ON MuhPln.a_id = MizDet.a_kod"
                str = str & " WHERE (MuhPln.a_sinifkod = " & NULN(DT1, i, "a_kod") & ")"
                str = str & " AND MizDet.a_tarih BETWEEN N'" & SqlMetni(TTAR.TR2UK(Ttextbox1.TextBox1.Text)) & "' AND N'" & SqlMetni(TTAR.TR2UK(Ttextbox2.TextBox1.Text)) & "' "
                str = str & " GROUP BY MizDet.a_kod"
                DT = SQL_TABLO(str, "T", False, False, False)

                ToplamBorc = 0
                ToplamAlacak = 0
                DevirBorc = 0
                DevirAlacak = 0

                For x = 0 To DT.Rows.Count - 1

                    ' Class totals are plain sums of the per-account totals.
                    ToplamBorc = ToplamBorc + NULD(DT, x, "TopBorc")
                    ToplamAlacak = ToplamAlacak + NULD(DT, x, "TopAlacak")

                    ' Netting is done per account and then added up by side. For example, account
                    ' X with 100/30 adds 70 to DevirBorc, account Y with 20/50 adds 30 to
                    ' DevirAlacak, and the class shows 70 and 30 rather than a single net 40.
                    fark = NULD(DT, x, "TopBorc") - NULD(DT, x, "TopAlacak")

                    If fark > 0 Then
                        DevirBorc = DevirBorc + fark
                    End If

                    ' A negative difference is turned positive before being added to the alacak
                    ' side.
                    If fark < 0 Then 'Bu Alacak Acilistir. 
                        DevirAlacak = DevirAlacak + (fark * -1)
                    End If

                    If fark = 0 Then
                    End If

                Next x

                ' Results are written into the in-memory rows of DT1; nothing is saved to the
                ' database.
                DT1.Rows(i)("a_borc") = ToplamBorc
                DT1.Rows(i)("a_alacak") = ToplamAlacak

                DT1.Rows(i)("a_bborc") = DevirBorc
                DT1.Rows(i)("a_balacak") = DevirAlacak

            Next i
        ElseIf HESapGrubuID = -1 Then
            ' Same calculation as the class branch, grouped by MuhPln.a_grupkod against the
            ' muhgrup rows.
            Dim ToplamBorc, ToplamAlacak As Double
            Dim DevirBorc, DevirAlacak As Double

            str = ""
            str = "SELECT a_kod, a_adi, 0.00 AS a_borc, 0.00 AS a_alacak, 0.00 AS a_bborc, 0.00 AS a_balacak,"
            str = str & " N'" & SqlMetni(KUL.FIRAD) & "' as firma, N'" & SqlMetni(Ttextbox1.TextBox1.Text) & "' as itar, N'" & SqlMetni(Ttextbox2.TextBox1.Text) & "' as star"
            str = str & " FROM " & KUL.tfrm & "muhgrup"
            DT1 = SQL_TABLO(str, "T", False, False, False)

            For i = 0 To DT1.Rows.Count - 1

                str = ""
                str = "SELECT  MizDet.a_kod, SUM(MizDet.a_borc) AS TopBorc, SUM(MizDet.a_alacak) AS TopAlacak"
                str = str & " FROM " & KUL.tfrm & "muhpln AS MuhPln INNER JOIN"
                str = str & " " & KUL.tper & "mizdet AS MizDet ON MuhPln.a_id = MizDet.a_kod"
                ' Matches chart accounts to the group through a_grupkod, with each group's a_kod
                ' as the key.
                str = str & " WHERE(MuhPln.a_grupkod = " & NULN(DT1, i, "a_kod") & ")"
                str = str & " AND MizDet.a_tarih BETWEEN N'" & SqlMetni(TTAR.TR2UK(Ttextbox1.TextBox1.Text)) & "' AND N'" & SqlMetni(TTAR.TR2UK(Ttextbox2.TextBox1.Text)) & "' "
                str = str & " GROUP BY MizDet.a_kod"
                DT = SQL_TABLO(str, "T", False, False, False)

                ToplamBorc = 0
                ToplamAlacak = 0
                DevirBorc = 0
                DevirAlacak = 0

                For x = 0 To DT.Rows.Count - 1

                    ToplamBorc = ToplamBorc + NULD(DT, x, "TopBorc")
                    ToplamAlacak = ToplamAlacak + NULD(DT, x, "TopAlacak")

                    fark = NULD(DT, x, "TopBorc") - NULD(DT, x, "TopAlacak")

                    If fark > 0 Then
                        DevirBorc = DevirBorc + fark
                    End If

                    If fark < 0 Then 'Bu Alacak Acilistir. 
                        DevirAlacak = DevirAlacak + (fark * -1)
                    End If

                    If fark = 0 Then
                    End If

                Next x

                DT1.Rows(i)("a_borc") = ToplamBorc
                DT1.Rows(i)("a_alacak") = ToplamAlacak

                DT1.Rows(i)("a_bborc") = DevirBorc
                DT1.Rows(i)("a_balacak") = DevirAlacak

            Next i

        Else
            ' Exit Sub skips the FARE(Me, 0) calls below; eski_mizan makes its own FARE(Me, 0)
            ' call at its end.
            eski_mizan()
            Exit Sub
        End If


        FARE(Me, 0)


        ' Both data sources get the same DT1 table, used with the r_genmizan.frx layout.
        Dim fr As New FR_Goster

        fr.R_TUR = "DATA1"
        fr.R_DOSYA = "r_genmizan.frx"
        fr.R_VERI = DT1
        fr.R_VERI1 = DT1
        fr.R_SQL = ""
        fr.MdiParent = F_ANA
        fr.Show()


        FARE(Me, 0)

    End Sub

    ''' <summary>
    ''' Runs MIZAN_HAZIRLA2 with the form's dates and code range, then copies the DT_MIZ rows that
    ''' pass the CheckBox1 and CB_Bakiye filters into two tables for the r_genmizan2.frx report.
    ''' </summary>
    Sub eski_mizan()

        Dim str As String
        Dim i As Int64

        FARE(Me, 1)

        MIZAN_HAZIRLA2(KUL.KOD, Ttextbox1.TextBox1.Text, Ttextbox2.TextBox1.Text, HL_LISTE1.T_Kod.Text, HL_LISTE2.T_Kod.Text, CheckBox1.Checked, CLng(Val(ComboBox5.Text)))

        Dim DT_YENI As New DataTable
        Dim DT_ESKI As New DataTable


        ' The query serves as a column template with the same columns that MIZAN_HAZIRLA2 builds.
        ' ImportRow below needs matching column names to copy the values over.
        str = "SELECT a_id, a_kod, a_adi, 0.00 As a_borc, 0.00 As a_alacak, 0.00 As a_bborc, 0.00 As a_balacak, a_tur, a_seviye, 1 As a_user, "

        str = str & " N'" & SqlMetni(KUL.FIRAD) & "' as firma, N'" & SqlMetni(Ttextbox1.TextBox1.Text) & "' as itar, N'" & SqlMetni(Ttextbox2.TextBox1.Text) & "' as star, "
        str = str & " 0.00 As T_BORC, "
        str = str & " 0.00 As T_ALACAK , "
        str = str & " 0.00 As BK_BORC, "
        str = str & " 0.00 As BK_ALACAK "
        str = str & " FROM " & KUL.tfrm & "muhpln"
        str = str & " WHERE (a_id=-1453)"
        str = str & " ORDER BY a_kod"


        ' The same template is loaded twice, so DT_YENI and DT_ESKI are separate tables that
        ' receive identical rows.
        DT_YENI = SQL_TABLO(str, "T", False, False, False)
        DT_ESKI = SQL_TABLO(str, "T", False, False, False)


        ' Four cases. Both boxes checked: rows with period movement and a non-zero net side.
        ' CheckBox1 only: rows with movement. CB_Bakiye only: rows with a non-zero net side.
        ' Neither: every row of DT_MIZ.
        If CheckBox1.Checked = True Then

            If CB_Bakiye.Checked = True Then
                Dim HESapDT() As DataRow
                HESapDT = DT_MIZ.Select("(a_borc <> 0 OR a_alacak <> 0) AND (a_bborc <> 0 OR a_balacak <> 0) ")
                For i = 0 To HESapDT.Length - 1
                    DT_YENI.ImportRow(HESapDT(i))
                    DT_ESKI.ImportRow(HESapDT(i))
                Next
            Else
                Dim HESapDT() As DataRow
                HESapDT = DT_MIZ.Select("(a_borc <> 0 OR a_alacak <> 0) ")
                For i = 0 To HESapDT.Length - 1
                    DT_YENI.ImportRow(HESapDT(i))
                    DT_ESKI.ImportRow(HESapDT(i))
                Next
            End If

        Else

            If CB_Bakiye.Checked = True Then
                Dim HESapDT() As DataRow
                HESapDT = DT_MIZ.Select("a_bborc <> 0 OR a_balacak <> 0")
                For i = 0 To HESapDT.Length - 1
                    DT_YENI.ImportRow(HESapDT(i))
                    DT_ESKI.ImportRow(HESapDT(i))
                Next
            Else
                ' With no filter, both variables point to DT_MIZ itself rather than to copies, so
                ' the report reads the shared table directly.
                DT_YENI = DT_MIZ
                DT_ESKI = DT_MIZ
            End If

        End If


        Dim fr As New FR_Goster


        fr.R_TUR = "DATA1"
        fr.R_DOSYA = "r_genmizan2.frx"
        fr.R_VERI = DT_YENI
        fr.R_VERI1 = DT_ESKI
        fr.R_SQL = ""
        fr.MdiParent = F_ANA
        fr.Show()


        FARE(Me, 0)

    End Sub


    ''' <summary>
    ''' Fills ComboBox5 with two fixed grouping entries (-2 and -1), then one entry per chart level
    ''' up to the highest a_seviye in muhpln. Every level from 3 up shares the single entry with
    ''' value 3.
    ''' </summary>
    Sub seviye_yukle()
        Dim DT1 As New DataTable
        Dim DT2 As New DataTable
        Dim str As String
        Dim x As Int32
        Dim son_id_buldu As Int32 = 0

        DT2.Columns.Add("a_id", GetType(System.Int32))
        DT2.Columns.Add("a_adi", GetType(System.String))

        ComboBox5.Items.Clear()
        str = ""
        str = "SELECT MAX(a_seviye) AS seviye"
        str = str & " FROM " & KUL.tfrm & "muhpln"
        DT1 = SQL_TABLO(str, "T", False, False, False)

        ' Mizan tests these two values to choose the class and group branches.
        DT2.Rows.Add(-2, Sozlukde_Bul("1-Hesap Sınıfı", L_LISAN))
        DT2.Rows.Add(-1, Sozlukde_Bul("2-Hesap Grubu", L_LISAN))

        If DT1.Rows.Count = 0 Then
        Else
            ' For example, a MAX(a_seviye) of 5 runs x from 0 to 5. It adds the entries 0, 1 and
            ' 2, then adds 3 only once, because son_id_buldu blocks the later passes.
            For x = 0 To CInt(NULN(DT1, 0, "seviye"))
                Select Case x
                    Case 0
                        DT2.Rows.Add(0, Sozlukde_Bul("3-Hesap Planı", L_LISAN))
                    Case 1
                        DT2.Rows.Add(1, Sozlukde_Bul("4-Muavin Hesap", L_LISAN))
                    Case 2
                        DT2.Rows.Add(2, Sozlukde_Bul("5-Tali Hesap", L_LISAN))
                    Case Else
                        If son_id_buldu = 0 Then
                            DT2.Rows.Add(3, Sozlukde_Bul("6-Detay Hesap", L_LISAN))
                            son_id_buldu = 1
                        End If
                End Select
            Next
        End If

        ' DisplayMember and ValueMember are set before DataSource, so after binding, SelectedValue
        ' returns a_id. The default selection is the class entry -2.
        ComboBox5.DisplayMember = "a_adi"
        ComboBox5.ValueMember = "a_id"
        ComboBox5.DataSource = DT2
        ComboBox5.SelectedValue = -2

    End Sub

    ''' <summary>
    ''' Sets up the combos and defaults before Lisan_Yukle runs. The form is placed at the top-left
    ''' corner of its parent.
    ''' </summary>
    Private Sub rapor_muhasebe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        form_ilkle()
        Me.Location = New System.Drawing.Point(0, 0)
        Call Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>
    ''' Rebuilds the criteria fields from the current control values, starting from empty strings so
    ''' no fragment is left over from an earlier click.
    ''' </summary>
    Sub kriter()
        b_a = ""
        b_atop = ""
        kasa = ""
        hareket = ""
        seviye = ""

        If ComboBox1.Text = Sozlukde_Bul("Borçlu", L_LISAN) Then b_a = " AND (a_bakiyetur = N'B')"
        If ComboBox1.Text = Sozlukde_Bul("Alacaklı", L_LISAN) Then b_a = " AND (a_bakiyetur = N'A')"

        ' The comparisons use the translated captions, which is why form_ilkle fills ComboBox1
        ' from Sozlukde_Bul with the same keys.
        If ComboBox1.Text = XL_Tumu Then b_a = ""

        If ComboBox1.Text = Sozlukde_Bul("Bakiyesiz", L_LISAN) Then
            b_a = ""
            b_atop = " AND (a_bakiye = 0)"
        End If
        ' An entered amount replaces any b_atop set above. For example, operator '>' and text
        ' '1000' give ' AND (a_bakiye > 1000)'. Val turns text that is not a number into 0.
        If TextBox1.Text <> "" Then b_atop = " AND (a_bakiye " & ComboBox3.Text & " " & Val(TextBox1.Text) & ")"

        ' Same both-bounds rule as KartSQL. This is the only fragment that starts without AND, so
        ' it must come first in a WHERE clause.
        If HL_LISTE1.T_Kod.Text <> "" And HL_LISTE2.T_Kod.Text <> "" Then
            kasa = " (NOT (a_kod IS NULL) AND a_kod BETWEEN N'" & SqlMetni(HL_LISTE1.T_Kod.Text) & "' AND N'" & SqlMetni(HL_LISTE2.T_Kod.Text) & "')"
        Else
            kasa = " (NOT (a_kod IS NULL))"
        End If

        If CheckBox1.Checked = True Then
            hareket = " AND (a_borc <> 0) or (a_alacak <> 0)"
        Else
            hareket = ""
        End If
    End Sub

    ''' <summary>
    ''' Fills the fixed combo lists with translated captions and sets the default dates and
    ''' captions. It also chains Enter focus across the custom controls and ends by loading the
    ''' level combo.
    ''' </summary>
    Sub form_ilkle()

        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(Sozlukde_Bul("Borçlu", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Alacaklı", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Bakiyesiz", L_LISAN))
        ComboBox1.Items.Add(XL_Tumu)

        ComboBox3.Items.Clear()
        ComboBox3.Items.Add("")
        ComboBox3.Items.Add("=")
        ComboBox3.Items.Add(">")
        ComboBox3.Items.Add("<")
        ComboBox3.Items.Add("< = ")
        ComboBox3.Items.Add("> = ")

        ComboBox4.Items.Clear()
        ComboBox4.Items.Add(Sozlukde_Bul("Tarih Arası Mizan", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Hesap Durumu", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Muavin Defter", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Muavin Defter Bakiyeli", L_LISAN))

        ComboBox2.Items.Clear()
        ComboBox2.Items.Add(Sozlukde_Bul("Hesap Koduna Göre", L_LISAN))
        ComboBox2.Items.Add(Sozlukde_Bul("Hesap Adına Göre", L_LISAN))

        ' The calendar-year defaults are immediately overwritten by KUL.btar and KUL.star below,
        ' so the later values are the ones shown.
        Ttextbox1.TextBox1.Text = "01.01." & Now.Year
        Ttextbox2.TextBox1.Text = Now.ToShortDateString

        Ttextbox1.TextBox1.Text = KUL.btar
        Ttextbox2.TextBox1.Text = KUL.star

        ComboBox4.Text = Sozlukde_Bul("Tarih Arası Mizan", L_LISAN)
        ComboBox2.Text = Sozlukde_Bul("Hesap Koduna Göre", L_LISAN)

        ' ENT_GIT and T_ENT_GIT set the next control for Enter: Ttextbox1 to Ttextbox2 to
        ' HL_LISTE1 to HL_LISTE2 to Button1.
        Ttextbox1.ENT_GIT = Ttextbox2
        Ttextbox2.ENT_GIT = HL_LISTE1

        HL_LISTE1.T_BASLIK.Text = Sozlukde_Bul("Bas.HKod", L_LISAN)
        HL_LISTE1.T_BASLIK.Tag = "HPLAN_Y"
        HL_LISTE1.T_ENT_GIT = HL_LISTE2

        HL_LISTE2.T_BASLIK.Text = Sozlukde_Bul("Son.HKod", L_LISAN)
        HL_LISTE2.T_BASLIK.Tag = "HPLAN_Y"
        HL_LISTE2.T_ENT_GIT = Button1

        ' Runs last among these steps, so the report-type defaults are already set when ComboBox5
        ' is bound.
        Call seviye_yukle()

    End Sub

    ''' <summary>
    ''' Runs the report whose translated caption is in ComboBox4. The balance listing is delegated
    ''' to Mizan; the other three types are built inline and each shows its own FR_Goster window.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim RY As New RAPOR_YARAT
        Dim sq1 As String = ""

        Dim DT, DTY, DTMaster As New DataTable
        Dim ax As Int64 = 0
        Dim sq2 As String = ""
        Dim Bakiye_ACILIS As Double
        Dim Borc_ACILIS As Double
        Dim Alacak_ACILIS As Double
        Dim id As Int32 = 0
        Dim x As Int32 = 0
        Dim cb As Int32 = 0

        ' kriter must run first because the Hesap Durumu branch concatenates kasa and seviye into
        ' its WHERE clause.
        kriter()
        sq1 = ""

        If ComboBox4.Text = Sozlukde_Bul("Tarih Arası Mizan", L_LISAN) Then
            ' Focus goes back to the start date, and Exit Sub skips the other branches.
            Mizan()
            Ttextbox1.Focus()
            Exit Sub

        ElseIf ComboBox4.Text = Sozlukde_Bul("Hesap Durumu", L_LISAN) Then

            Dim borc1 As Double = 0
            Dim alacak1 As Double = 0
            Dim bakiye1 As Double = 0
            Dim bb_as As String = ""

            sq1 = ""
            ' Clears this user's g_hesap rows so the report shows only this run's rows.
            sq1 = "DELETE FROM " & KUL.tfrm & "g_hesap"
            sq1 = sq1 & " WHERE a_user = " & KUL.KOD & ""
            If SQL_KOS(sq1) = True Then
            End If

            sq1 = ""
            sq1 = "SELECT a_id, a_kod, a_adi, a_tur, a_seviye"
            sq1 = sq1 & " FROM " & KUL.tfrm & "muhpln"
            ' kasa always comes first here. seviye is reset to empty by kriter, so in practice
            ' only the code range applies.
            sq1 = sq1 & " WHERE" & kasa & seviye & ""
            sq1 = sq1 & " ORDER BY a_kod"
            DT = SQL_TABLO(sq1, "T", False, False, False)

            If DT.Rows.Count <> 0 Then

                For id = 0 To DT.Rows.Count - 1

                    sq1 = ""
                    ' Monthly sums for the account and every code that starts with it. There is no
                    ' dot separator, so '120' also matches '1201'. MONTH() groups by month number
                    ' only, so the same month in two different years falls into one row.
                    sq1 = "SELECT MONTH(" & KUL.tper & "mizdet.a_tarih) AS ay, ROUND(SUM(" & KUL.tper & "mizdet.a_borc),2) AS borc, ROUND(SUM(" & KUL.tper & "mizdet.a_alacak),2) AS alacak"
                    sq1 = sq1 & " FROM " & KUL.tper & "mizdet INNER JOIN"
                    sq1 = sq1 & " " & KUL.tfrm & "muhpln ON " & KUL.tper & "mizdet.a_kod = " & KUL.tfrm & "muhpln.a_id"
                    sq1 = sq1 & " WHERE (" & KUL.tper & "mizdet.a_tarih BETWEEN N'" & SqlMetni(TTAR.TR2UK(Ttextbox1.TextBox1.Text)) & "' AND N'" & SqlMetni(TTAR.TR2UK(Ttextbox2.TextBox1.Text)) & "' AND "
                    sq1 = sq1 & " (" & KUL.tfrm & "muhpln.a_kod LIKE N'" & SqlMetni(NULA(DT, id, "a_kod")) & "%'))"
                    sq1 = sq1 & " GROUP BY MONTH(" & KUL.tper & "mizdet.a_tarih)"

                    DTY = SQL_TABLO(sq1, "T", False, False, False)

                    If DTY.Rows.Count <> 0 Then

                        For ax = 0 To DTY.Rows.Count - 1

                            borc1 = NULD(DTY, ax, "BORC")
                            alacak1 = NULD(DTY, ax, "ALACAK")

                            ' Stores the net amount together with a side flag. For example, borc
                            ' 800 and alacak 1000 give a_bakiye 200 with a_bakiyetur 'A', while
                            ' equal sums give 0 with an empty flag.
                            If borc1 > alacak1 Then
                                bakiye1 = borc1 - alacak1
                                bb_as = "B"
                            ElseIf alacak1 > borc1 Then
                                bakiye1 = alacak1 - borc1
                                bb_as = "A"
                            ElseIf borc1 = alacak1 Then
                                bakiye1 = 0
                                bb_as = ""
                            End If

                            sq1 = ""
                            ' One g_hesap row per account per month with movement. Accounts with
                            ' no lines in the range get no rows.
                            sq1 = "INSERT INTO " & KUL.tfrm & "g_hesap"
                            sq1 = sq1 & " (a_user, a_kod, a_adi, a_ay, a_borc, a_alacak, a_bakiye, a_bakiyetur)"
                            sq1 = sq1 & " VALUES (" & KUL.KOD & ","
                            sq1 = sq1 & " N'" & SqlMetni(NULA(DT, id, "a_kod")) & "',"
                            sq1 = sq1 & " N'" & SqlMetni(NULA(DT, id, "a_adi")) & "',"
                            sq1 = sq1 & " " & NULN(DTY, ax, "ay") & ","
                            sq1 = sq1 & " " & kurus(borc1, 2) & ","
                            sq1 = sq1 & " " & kurus(alacak1, 2) & ","
                            sq1 = sq1 & " " & kurus(bakiye1, 2) & ","
                            sq1 = sq1 & " N'" & bb_as & "')"

                            If SQL_KOS(sq1) = True Then
                                borc1 = 0
                                alacak1 = 0
                                bakiye1 = 0
                                bb_as = ""
                            End If

                        Next

                    End If

                Next
            End If

            sq1 = ""
            sq1 = sq1 & "SELECT a_kod, a_ay, a_adi, a_borc, a_alacak, a_bakiye, a_bakiyetur, N'" & SqlMetni(KUL.FIRAD) & "' as firma, N'" & SqlMetni(Ttextbox1.TextBox1.Text) & "' as btar, N'" & SqlMetni(Ttextbox2.TextBox1.Text) & "' as star"
            sq1 = sq1 & " FROM dbo." & KUL.tfrm & "g_hesap"
            sq1 = sq1 & " Where dbo." & KUL.tfrm & "g_hesap.a_user = " & KUL.KOD & ""
            ' CB_Bakiye drops months whose net is zero. ComboBox2 chooses sorting by code or by
            ' name, and other text leaves the rows unsorted.
            If CB_Bakiye.Checked = True Then
                sq1 = sq1 & " AND a_bakiye <> 0"
            End If
            If ComboBox2.Text = Sozlukde_Bul("Hesap Koduna Göre", L_LISAN) Then
                sq1 = sq1 & " ORDER BY a_kod"
            End If
            If ComboBox2.Text = Sozlukde_Bul("Hesap Adına Göre", L_LISAN) Then
                sq1 = sq1 & " ORDER BY a_adi"
            End If
            ' The table is named VERI, and the report uses the r_hesdrm.frx layout with R_TUR
            ' "DATA".
            DT = SQL_TABLO(sq1, "VERI", True, True, True)

            Dim fr As New FR_Goster

            fr.R_TUR = "DATA"
            fr.R_DOSYA = "r_hesdrm.frx"
            fr.R_VERI = DT
            fr.R_SQL = ""
            fr.MdiParent = F_ANA
            fr.Show()

            FARE(Me, 0)

        ElseIf ComboBox4.Text = Sozlukde_Bul("Muavin Defter", L_LISAN) Then

            ' Ledger listing. Each 'A' account gets one summary row of period totals, and every
            ' other account gets its individual posting lines. All rows go into one in-memory
            ' table, in chart code order.
            Dim DTM As New DataTable

            Dim bas_b_id As String = ""

            ' Both bounds give a BETWEEN range. A single bound is used as a code prefix, for
            ' example '120' selects '120', '120.01' and '1205'. With no bounds, every chart
            ' account is listed.
            If HL_LISTE1.T_Kod.Text <> "" And HL_LISTE2.T_Kod.Text <> "" Then
                bas_b_id = "WHERE a_kod BETWEEN '" & SqlMetni(HL_LISTE1.T_Kod.Text) & "' AND '" & SqlMetni(HL_LISTE2.T_Kod.Text) & "' "
            ElseIf HL_LISTE1.T_Kod.Text <> "" And HL_LISTE2.T_Kod.Text = "" Then
                bas_b_id = "WHERE a_kod Like '" & SqlMetni(HL_LISTE1.T_Kod.Text) & "%' "
            ElseIf HL_LISTE1.T_Kod.Text = "" And HL_LISTE2.T_Kod.Text <> "" Then
                bas_b_id = "WHERE a_kod Like '" & SqlMetni(HL_LISTE2.T_Kod.Text) & "%' "
            Else
                bas_b_id = ""
            End If

            sq1 = ""
            sq1 = sq1 & "SELECT dbo." & KUL.tper & "mizdet.a_tur, dbo." & KUL.tper & "mizdet.a_id, dbo." & KUL.tper & "mizdet.a_tarih, dbo." & KUL.tper & "maxid.a_adi AS tur, "
            sq1 = sq1 & " dbo." & KUL.tfrm & "muhpln.a_kod AS kod, dbo." & KUL.tfrm & "muhpln.a_adi AS hadi, dbo." & KUL.tper & "mizdet.a_ack, dbo." & KUL.tper & "mizdet.a_borc, "
            sq1 = sq1 & " dbo." & KUL.tper & "mizdet.a_alacak, N'" & SqlMetni(KUL.FIRAD) & "' as firma, N'" & SqlMetni(Ttextbox1.TextBox1.Text) & "' as btar, N'" & SqlMetni(Ttextbox2.TextBox1.Text) & "' as star"

            sq1 = sq1 & " , " & KUL.tper & "mizdet.a_belgetur, " & KUL.tper & "mizdet.a_bno, " & KUL.tper & "mizmas.a_yevmno"
            sq1 = sq1 & " , Max2.a_adi As Belge_Adi"

            sq1 = sq1 & " FROM dbo." & KUL.tper & "mizdet INNER JOIN"
            sq1 = sq1 & " dbo." & KUL.tper & "maxid ON dbo." & KUL.tper & "mizdet.a_tur = dbo." & KUL.tper & "maxid.a_id LEFT OUTER JOIN "
            sq1 = sq1 & " dbo." & KUL.tper & "maxid As Max2 ON dbo." & KUL.tper & "mizdet.a_belgetur = Max2.a_id INNER JOIN"

            sq1 = sq1 & " dbo." & KUL.tfrm & "muhpln ON dbo." & KUL.tper & "mizdet.a_kod = dbo." & KUL.tfrm & "muhpln.a_id INNER JOIN"
            sq1 = sq1 & " dbo." & KUL.tper & "mizmas ON dbo." & KUL.tper & "mizdet.a_tur = dbo." & KUL.tper & "mizmas.a_tur AND "
            sq1 = sq1 & " dbo." & KUL.tper & "mizdet.a_id = dbo." & KUL.tper & "mizmas.a_id"

            sq1 = sq1 & " WHERE "
            ' The filter on one fixed date means this query mainly provides the column layout for
            ' DTM. Any rows it does return stay at the head of the table, ahead of the rows added
            ' below.
            sq1 = sq1 & " (" & KUL.tper & "mizdet.a_tarih = N'01.01.1900')"

            DTM = SQL_TABLO(sq1, "T", True, True, True)

            sq1 = ""
            sq1 = "SELECT  a_id,  a_kod, a_adi, a_tur, a_seviye"
            sq1 = sq1 & " FROM " & KUL.tfrm & "muhpln"
            sq1 = sq1 & " " & bas_b_id
            sq1 = sq1 & " ORDER BY a_kod"


            DTMaster = SQL_TABLO(sq1, "T", False, False, False)

            For ax = 0 To DTMaster.Rows.Count - 1

                ' For an 'A' account, this sums the lines of all accounts whose code starts with
                ' its code within the date range.
                If NULA(DTMaster, ax, "a_tur") = "A" Then


                    sq1 = ""
                    sq1 = "SELECT        SUM(MizDet.a_borc) AS TBorc, SUM(MizDet.a_alacak) AS TAlacak"
                    sq1 = sq1 & " FROM " & KUL.tper & "mizmas AS MizMas INNER JOIN"
                    sq1 = sq1 & " " & KUL.tper & "mizdet AS MizDet ON MizMas.a_tur = MizDet.a_tur AND MizMas.a_id = MizDet.a_id INNER JOIN"
                    sq1 = sq1 & " " & KUL.tfrm & "muhpln AS MuhPln ON MizDet.a_kod = MuhPln.a_id"
                    sq1 = sq1 & " WHERE (MuhPln.a_kod LIKE '" & SqlMetni(NULA(DTMaster, ax, "a_kod")) & "%')"
                    sq1 = sq1 & " AND (MizDet.a_tarih BETWEEN '" & SqlMetni(TTAR.TR2UK(Ttextbox1.TextBox1.Text)) & "' AND '" & SqlMetni(TTAR.TR2UK(Ttextbox2.TextBox1.Text)) & "' )"

                    DT = SQL_TABLO(sq1, "T", False, False, False)

                    ' The summary row is dated with the end-date text and has zero a_tur and a_id.
                    ' Its document columns are left as they are after Rows.Add.
                    DTM.Rows.Add()

                    DTM.Rows(DTM.Rows.Count - 1).Item("a_tur") = 0
                    DTM.Rows(DTM.Rows.Count - 1).Item("a_id") = 0
                    DTM.Rows(DTM.Rows.Count - 1).Item("a_tarih") = Ttextbox2.TextBox1.Text
                    DTM.Rows(DTM.Rows.Count - 1).Item("tur") = ""
                    DTM.Rows(DTM.Rows.Count - 1).Item("kod") = NULA(DTMaster, ax, "a_kod")
                    DTM.Rows(DTM.Rows.Count - 1).Item("hadi") = NULA(DTMaster, ax, "a_adi")
                    DTM.Rows(DTM.Rows.Count - 1).Item("a_ack") = ""
                    DTM.Rows(DTM.Rows.Count - 1).Item("a_borc") = NULD(DT, 0, "TBorc")
                    DTM.Rows(DTM.Rows.Count - 1).Item("a_alacak") = NULD(DT, 0, "TAlacak")
                    DTM.Rows(DTM.Rows.Count - 1).Item("firma") = KUL.FIRAD

                Else

                    ' For other accounts, this fetches the posting lines of exactly this code
                    ' within the range. Joining mizmas supplies a_yevmno, and the LEFT OUTER JOIN
                    ' on Max2 keeps lines that have no matching a_belgetur.
                    sq1 = ""
                    sq1 = sq1 & "SELECT dbo." & KUL.tper & "mizdet.a_tur, dbo." & KUL.tper & "mizdet.a_id, dbo." & KUL.tper & "mizdet.a_tarih, dbo." & KUL.tper & "maxid.a_adi AS tur, "
                    sq1 = sq1 & " dbo." & KUL.tfrm & "muhpln.a_kod AS kod, dbo." & KUL.tfrm & "muhpln.a_adi AS hadi, dbo." & KUL.tper & "mizdet.a_ack, dbo." & KUL.tper & "mizdet.a_borc, "
                    sq1 = sq1 & " dbo." & KUL.tper & "mizdet.a_alacak, N'" & SqlMetni(KUL.FIRAD) & "' as firma, N'" & SqlMetni(Ttextbox1.TextBox1.Text) & "' as btar, N'" & SqlMetni(Ttextbox2.TextBox1.Text) & "' as star,"
                    ' a_SecKod and a_SecHesap repeat the first lookup's code and name on every
                    ' line for the report header.
                    sq1 = sq1 & " '" & SqlMetni(HL_LISTE1.T_Kod.Text) & "' as a_SecKod, '" & SqlMetni(HL_LISTE1.T_Adi.Text) & "' as a_SecHesap"

                    sq1 = sq1 & " , " & KUL.tper & "mizdet.a_belgetur, " & KUL.tper & "mizdet.a_bno, " & KUL.tper & "mizmas.a_yevmno"
                    sq1 = sq1 & " , Max2.a_adi As Belge_Adi"

                    sq1 = sq1 & " FROM dbo." & KUL.tper & "mizdet INNER JOIN"
                    sq1 = sq1 & " dbo." & KUL.tper & "maxid ON dbo." & KUL.tper & "mizdet.a_tur = dbo." & KUL.tper & "maxid.a_id LEFT OUTER JOIN"
                    sq1 = sq1 & " dbo." & KUL.tper & "maxid As Max2 ON dbo." & KUL.tper & "mizdet.a_belgetur = Max2.a_id INNER JOIN"

                    sq1 = sq1 & " dbo." & KUL.tfrm & "muhpln ON dbo." & KUL.tper & "mizdet.a_kod = dbo." & KUL.tfrm & "muhpln.a_id INNER JOIN"
                    sq1 = sq1 & " dbo." & KUL.tper & "mizmas ON dbo." & KUL.tper & "mizdet.a_tur = dbo." & KUL.tper & "mizmas.a_tur AND "
                    sq1 = sq1 & " dbo." & KUL.tper & "mizdet.a_id = dbo." & KUL.tper & "mizmas.a_id"

                    sq1 = sq1 & " WHERE "
                    sq1 = sq1 & " (" & KUL.tper & "mizdet.a_tarih BETWEEN '" & SqlMetni(TTAR.TR2UK(Ttextbox1.TextBox1.Text)) & "' AND '" & SqlMetni(TTAR.TR2UK(Ttextbox2.TextBox1.Text)) & "' )"
                    sq1 = sq1 & " AND dbo." & KUL.tfrm & "muhpln.a_kod= '" & SqlMetni(NULA(DTMaster, ax, "a_kod")) & "'"

                    DT = SQL_TABLO(sq1, "T", True, True, True)

                    For x = 0 To DT.Rows.Count - 1

                        ' Each line is copied field by field into a new DTM row, so DTM keeps its
                        ' own column layout whatever columns the line query returns.
                        DTM.Rows.Add()

                        DTM.Rows(DTM.Rows.Count - 1)("a_tur") = NULN(DT, x, "a_tur")
                        DTM.Rows(DTM.Rows.Count - 1)("a_id") = NULN(DT, x, "a_id")
                        DTM.Rows(DTM.Rows.Count - 1)("a_tarih") = NULA(DT, x, "a_tarih")
                        DTM.Rows(DTM.Rows.Count - 1)("tur") = NULA(DT, x, "tur")
                        DTM.Rows(DTM.Rows.Count - 1)("kod") = NULA(DT, x, "kod")
                        DTM.Rows(DTM.Rows.Count - 1)("hadi") = NULA(DT, x, "hadi")
                        DTM.Rows(DTM.Rows.Count - 1)("a_ack") = NULA(DT, x, "a_ack")

                        DTM.Rows(DTM.Rows.Count - 1)("a_borc") = NULD(DT, x, "a_borc")
                        DTM.Rows(DTM.Rows.Count - 1)("a_alacak") = NULD(DT, x, "a_alacak")
                        DTM.Rows(DTM.Rows.Count - 1)("firma") = KUL.FIRAD

                        DTM.Rows(DTM.Rows.Count - 1)("a_belgetur") = NULN(DT, x, "a_belgetur")
                        DTM.Rows(DTM.Rows.Count - 1)("a_bno") = NULA(DT, x, "a_bno")
                        DTM.Rows(DTM.Rows.Count - 1)("a_yevmno") = NULN(DT, x, "a_yevmno")
                        DTM.Rows(DTM.Rows.Count - 1)("Belge_Adi") = NULA(DT, x, "Belge_Adi")


                    Next
                End If

            Next

            Dim fr As New FR_Goster

            ' The report gets the merged DTM table with the r_muavin.frx layout.
            fr.R_TUR = "DATA"
            fr.R_DOSYA = "r_muavin.frx"
            fr.R_VERI = DTM
            fr.R_SQL = ""
            fr.MdiParent = F_ANA
            fr.Show()


            FARE(Me, 0)

        ElseIf ComboBox4.Text = Sozlukde_Bul("Muavin Defter Bakiyeli", L_LISAN) Then

            ' Ledger listing with opening figures. The rows are staged in tbl_gmuhmuavin under
            ' a_userid, each numbered with an increasing a_sira. They are then read back in that
            ' order, joined to document names.
            FARE(Me, 1)
            Dim sira As Int32 = 0
            Dim DT1 As New DataTable

            Dim bas_b_id As String = ""

            If HL_LISTE1.T_Kod.Text <> "" And HL_LISTE2.T_Kod.Text <> "" Then
                bas_b_id = "WHERE a_kod BETWEEN '" & SqlMetni(HL_LISTE1.T_Kod.Text) & "' AND '" & SqlMetni(HL_LISTE2.T_Kod.Text) & "' "
            ElseIf HL_LISTE1.T_Kod.Text <> "" And HL_LISTE2.T_Kod.Text = "" Then
                bas_b_id = "WHERE a_kod Like '" & SqlMetni(HL_LISTE1.T_Kod.Text) & "%' "
            ElseIf HL_LISTE1.T_Kod.Text = "" And HL_LISTE2.T_Kod.Text <> "" Then
                bas_b_id = "WHERE a_kod Like '" & SqlMetni(HL_LISTE2.T_Kod.Text) & "%' "
            Else
                bas_b_id = ""
            End If

            sq1 = ""
            ' This table name has no KUL prefix, so one table is shared by all users and separated
            ' only by a_userid.
            sq1 = "DELETE FROM tbl_gmuhmuavin"
            sq1 = sq1 & " WHERE(a_userid = " & Val(KUL.KOD) & ")"
            SQL_KOS(sq1, False)

            sq1 = ""
            sq1 = "SELECT  a_id,  a_kod, a_adi, a_tur, a_seviye"
            sq1 = sq1 & " FROM " & KUL.tfrm & "muhpln"
            sq1 = sq1 & " " & bas_b_id
            sq1 = sq1 & " ORDER BY a_kod"


            DTMaster = SQL_TABLO(sq1, "T", False, False, False)

            For ax = 0 To DTMaster.Rows.Count - 1

                If NULA(DTMaster, ax, "a_tur") = "A" Then


                    sq1 = ""
                    sq1 = "SELECT        SUM(MizDet.a_borc) AS TBorc, SUM(MizDet.a_alacak) AS TAlacak"
                    sq1 = sq1 & " FROM " & KUL.tper & "mizmas AS MizMas INNER JOIN"
                    sq1 = sq1 & " " & KUL.tper & "mizdet AS MizDet ON MizMas.a_tur = MizDet.a_tur AND MizMas.a_id = MizDet.a_id INNER JOIN"
                    sq1 = sq1 & " " & KUL.tfrm & "muhpln AS MuhPln ON MizDet.a_kod = MuhPln.a_id"
                    sq1 = sq1 & " WHERE (MuhPln.a_kod LIKE '" & SqlMetni(NULA(DTMaster, ax, "a_kod")) & "%')"
                    ' The opening figures are the sums of lines dated strictly before the start
                    ' date, taken over the code prefix, so they cover all sub-codes.
                    sq1 = sq1 & " AND (MizDet.a_tarih < '" & SqlMetni(TTAR.TR2UK(Ttextbox1.TextBox1.Text)) & "')"

                    DT = SQL_TABLO(sq1, "T", False, False, False)
                    Bakiye_ACILIS = 0
                    Borc_ACILIS = NULD(DT, 0, "TBorc")
                    Alacak_ACILIS = NULD(DT, 0, "TAlacak")

                    ' The opening balance is borc minus alacak and can be negative. For example,
                    ' 500 borc and 200 alacak give a_devbak 300; 200 and 500 give -300.
                    Bakiye_ACILIS = Borc_ACILIS - Alacak_ACILIS

                    sq1 = ""
                    sq1 = "SELECT        SUM(MizDet.a_borc) AS TBorc, SUM(MizDet.a_alacak) AS TAlacak"
                    sq1 = sq1 & " FROM " & KUL.tper & "mizmas AS MizMas INNER JOIN"
                    sq1 = sq1 & " " & KUL.tper & "mizdet AS MizDet ON MizMas.a_tur = MizDet.a_tur AND MizMas.a_id = MizDet.a_id INNER JOIN"
                    sq1 = sq1 & " " & KUL.tfrm & "muhpln AS MuhPln ON MizDet.a_kod = MuhPln.a_id"
                    sq1 = sq1 & " WHERE (MuhPln.a_kod LIKE '" & SqlMetni(NULA(DTMaster, ax, "a_kod")) & "%')"
                    sq1 = sq1 & " AND (MizDet.a_tarih BETWEEN '" & SqlMetni(TTAR.TR2UK(Ttextbox1.TextBox1.Text)) & "' AND '" & SqlMetni(TTAR.TR2UK(Ttextbox2.TextBox1.Text)) & "' )"

                    DT = SQL_TABLO(sq1, "T", False, False, False)
                    ' sira is shared across all accounts, so the final ORDER BY a_sira rebuilds
                    ' this exact insertion order.
                    sira = sira + 1

                    sq1 = ""
                    sq1 = "INSERT INTO tbl_gmuhmuavin"
                    sq1 = sq1 & " (a_userid, a_sira, a_tur, a_id, a_tarih, tur, kod, hadi, a_ack, a_borc, a_alacak, a_devbak, a_odborc, a_odalacak)"
                    sq1 = sq1 & " VALUES ("
                    sq1 = sq1 & " " & Val(KUL.KOD) & ", "
                    sq1 = sq1 & " " & sira & ", "
                    sq1 = sq1 & " " & 0 & ", "
                    sq1 = sq1 & " " & 0 & ", "
                    ' The summary row is dated with the end date, and its a_tur column (tur) holds
                    ' the chart row's type letter.
                    sq1 = sq1 & " N'" & SqlMetni(TTAR.TR2UK(Ttextbox2.TextBox1.Text)) & "', "
                    sq1 = sq1 & " N'" & SqlMetni(NULA(DTMaster, ax, "a_tur")) & "', "
                    sq1 = sq1 & " N'" & SqlMetni(NULA(DTMaster, ax, "a_kod")) & "', "
                    sq1 = sq1 & " N'" & SqlMetni(NULA(DTMaster, ax, "a_adi")) & "', "
                    sq1 = sq1 & " N'', "
                    ' Period totals go to a_borc/a_alacak, while a_devbak, a_odborc and a_odalacak
                    ' hold the opening figures computed above.
                    sq1 = sq1 & " " & NULD(DT, 0, "TBorc") & ", "
                    sq1 = sq1 & " " & NULD(DT, 0, "TAlacak") & ", "
                    sq1 = sq1 & " " & kurus(Bakiye_ACILIS, 2) & ","
                    sq1 = sq1 & " " & kurus(Borc_ACILIS, 2) & ","
                    sq1 = sq1 & " " & kurus(Alacak_ACILIS, 2) & ""
                    sq1 = sq1 & " )"

                    SQL_KOS(sq1, False)

                Else

                    ' Line query for an account that is not 'A', as in Muavin Defter. This join
                    ' has no Max2 alias; the document name is added when the staged rows are read
                    ' back.
                    sq1 = ""
                    sq1 = "SELECT dbo." & KUL.tper & "mizdet.a_tur, dbo." & KUL.tper & "mizdet.a_id, dbo." & KUL.tper & "mizdet.a_tarih, dbo." & KUL.tper & "maxid.a_adi AS tur, "
                    sq1 = sq1 & " dbo." & KUL.tfrm & "muhpln.a_kod AS kod, dbo." & KUL.tfrm & "muhpln.a_adi AS hadi, dbo." & KUL.tper & "mizdet.a_ack, dbo." & KUL.tper & "mizdet.a_borc, "
                    sq1 = sq1 & " dbo." & KUL.tper & "mizdet.a_alacak, N'" & SqlMetni(KUL.FIRAD) & "' as firma, N'" & SqlMetni(Ttextbox1.TextBox1.Text) & "' as btar, N'" & SqlMetni(Ttextbox2.TextBox1.Text) & "' as star,"
                    sq1 = sq1 & " '" & SqlMetni(HL_LISTE1.T_Kod.Text) & "' as a_SecKod, '" & SqlMetni(HL_LISTE1.T_Adi.Text) & "' as a_SecHesap"

                    sq1 = sq1 & " , " & KUL.tper & "mizdet.a_belgetur, " & KUL.tper & "mizdet.a_bno, " & KUL.tper & "mizmas.a_yevmno"

                    sq1 = sq1 & " FROM dbo." & KUL.tper & "mizdet INNER JOIN"
                    sq1 = sq1 & " dbo." & KUL.tper & "maxid ON dbo." & KUL.tper & "mizdet.a_tur = dbo." & KUL.tper & "maxid.a_id INNER JOIN"

                    sq1 = sq1 & " dbo." & KUL.tfrm & "muhpln ON dbo." & KUL.tper & "mizdet.a_kod = dbo." & KUL.tfrm & "muhpln.a_id INNER JOIN"
                    sq1 = sq1 & " dbo." & KUL.tper & "mizmas ON dbo." & KUL.tper & "mizdet.a_tur = dbo." & KUL.tper & "mizmas.a_tur AND "
                    sq1 = sq1 & " dbo." & KUL.tper & "mizdet.a_id = dbo." & KUL.tper & "mizmas.a_id"

                    sq1 = sq1 & " WHERE "
                    sq1 = sq1 & " (" & KUL.tper & "mizdet.a_tarih BETWEEN '" & SqlMetni(TTAR.TR2UK(Ttextbox1.TextBox1.Text)) & "' AND '" & SqlMetni(TTAR.TR2UK(Ttextbox2.TextBox1.Text)) & "' )"
                    sq1 = sq1 & " AND dbo." & KUL.tfrm & "muhpln.a_kod= '" & SqlMetni(NULA(DTMaster, ax, "a_kod")) & "'"

                    DT = SQL_TABLO(sq1, "T", True, True, True)

                    For cb = 0 To DT.Rows.Count - 1

                        ' The opening query uses the exact code and the start date only. It does
                        ' not depend on cb, so every line of one account gets the same opening
                        ' figures.
                        sq1 = ""
                        sq1 = "SELECT        SUM(MizDet.a_borc) AS TBorc, SUM(MizDet.a_alacak) AS TAlacak"
                        sq1 = sq1 & " FROM " & KUL.tper & "mizmas AS MizMas INNER JOIN"
                        sq1 = sq1 & " " & KUL.tper & "mizdet AS MizDet ON MizMas.a_tur = MizDet.a_tur AND MizMas.a_id = MizDet.a_id INNER JOIN"
                        sq1 = sq1 & " " & KUL.tfrm & "muhpln AS MuhPln ON MizDet.a_kod = MuhPln.a_id"
                        sq1 = sq1 & " WHERE (MuhPln.a_kod = '" & SqlMetni(NULA(DTMaster, ax, "a_kod")) & "')"
                        sq1 = sq1 & " AND (MizDet.a_tarih < '" & SqlMetni(TTAR.TR2UK(Ttextbox1.TextBox1.Text)) & "')"

                        DT1 = SQL_TABLO(sq1, "T", False, False, False)
                        Bakiye_ACILIS = 0
                        Borc_ACILIS = NULD(DT1, 0, "TBorc")
                        Alacak_ACILIS = NULD(DT1, 0, "TAlacak")

                        Bakiye_ACILIS = Borc_ACILIS - Alacak_ACILIS

                        sira = sira + 1

                        sq1 = ""
                        sq1 = "INSERT INTO tbl_gmuhmuavin"
                        sq1 = sq1 & " (a_userid, a_sira, a_tur, a_id, a_tarih, tur, kod, hadi, a_ack, a_borc, a_alacak, a_devbak, a_odborc, a_odalacak, a_belgetur, a_bno, a_yevmno)"
                        sq1 = sq1 & " VALUES ("
                        sq1 = sq1 & " " & Val(KUL.KOD) & ", "
                        sq1 = sq1 & " " & sira & ", "
                        sq1 = sq1 & " " & NULN(DT, cb, "a_tur") & ", "
                        sq1 = sq1 & " " & NULN(DT, cb, "a_id") & ", "
                        ' The line date goes through TTAR.TR2UK again before being written to the
                        ' staging table.
                        sq1 = sq1 & " N'" & SqlMetni(TTAR.TR2UK(NULA(DT, cb, "a_tarih"))) & "', "
                        sq1 = sq1 & " N'" & SqlMetni(NULA(DT, cb, "tur")) & "', "
                        sq1 = sq1 & " N'" & SqlMetni(NULA(DT, cb, "kod")) & "', "
                        sq1 = sq1 & " N'" & SqlMetni(NULA(DT, cb, "hadi")) & "', "
                        sq1 = sq1 & " N'" & SqlMetni(NULA(DT, cb, "a_ack")) & "', "
                        sq1 = sq1 & " " & NULD(DT, cb, "a_borc") & ", "
                        sq1 = sq1 & " " & NULD(DT, cb, "a_alacak") & ", "
                        sq1 = sq1 & " " & kurus(Bakiye_ACILIS, 2) & ","
                        sq1 = sq1 & " " & kurus(Borc_ACILIS, 2) & ","
                        sq1 = sq1 & " " & kurus(Alacak_ACILIS, 2) & ","
                        sq1 = sq1 & "  " & NULN(DT, cb, "a_belgetur") & " , "
                        sq1 = sq1 & " N'" & SqlMetni(NULA(DT, cb, "a_bno")) & "', "
                        sq1 = sq1 & "  " & NULN(DT, cb, "a_yevmno") & "  "
                        sq1 = sq1 & " )"

                        SQL_KOS(sq1, False)
                    Next

                End If

            Next

            sq1 = ""
            ' Reads back only this user's staged rows in a_sira order.
            sq1 = sq1 & "SELECT "
            sq1 = sq1 & " tbl_gmuhmuavin.a_tur, "
            sq1 = sq1 & " tbl_gmuhmuavin.a_id, "
            sq1 = sq1 & " tbl_gmuhmuavin.a_tarih, "
            sq1 = sq1 & " tbl_gmuhmuavin.tur, "
            sq1 = sq1 & " tbl_gmuhmuavin.kod, "
            sq1 = sq1 & " tbl_gmuhmuavin.hadi, "
            sq1 = sq1 & " tbl_gmuhmuavin.A_ACK, "
            sq1 = sq1 & " tbl_gmuhmuavin.a_borc, "
            sq1 = sq1 & " tbl_gmuhmuavin.a_alacak, "
            sq1 = sq1 & " tbl_gmuhmuavin.a_sira, "
            sq1 = sq1 & " tbl_gmuhmuavin.a_devbak, "
            sq1 = sq1 & " tbl_gmuhmuavin.a_odborc, "
            sq1 = sq1 & " tbl_gmuhmuavin.a_odalacak, "
            sq1 = sq1 & " N'" & SqlMetni(KUL.FIRAD) & "' as firma, "
            sq1 = sq1 & " N'" & SqlMetni(Ttextbox1.TextBox1.Text) & "' as btar, "
            sq1 = sq1 & " N'" & SqlMetni(Ttextbox2.TextBox1.Text) & "' as star,"
            sq1 = sq1 & " '" & SqlMetni(HL_LISTE1.T_Kod.Text) & "' as a_SecKod, "
            sq1 = sq1 & " '" & SqlMetni(HL_LISTE1.T_Adi.Text) & "' as a_SecHesap"

            sq1 = sq1 & " , tbl_gmuhmuavin.a_belgetur"
            sq1 = sq1 & " , tbl_gmuhmuavin.a_bno"
            sq1 = sq1 & " , tbl_gmuhmuavin.a_yevmno"
            sq1 = sq1 & " , " & KUL.tper & "maxid.a_adi As Belge_Adi"

            ' The LEFT OUTER JOIN keeps staged rows whose a_belgetur has no match, such as the 'A'
            ' summary rows, which set no a_belgetur.
            sq1 = sq1 & " FROM tbl_gmuhmuavin LEFT OUTER JOIN "
            sq1 = sq1 & " dbo." & KUL.tper & "maxid ON tbl_gmuhmuavin.a_belgetur = dbo." & KUL.tper & "maxid.a_id "
            sq1 = sq1 & " WHERE tbl_gmuhmuavin.a_userid = " & Val(KUL.KOD) & ""
            sq1 = sq1 & " ORDER BY tbl_gmuhmuavin.a_sira"

            DT = SQL_TABLO(sq1, "VERI", True, True, True)


            Dim fr As New FR_Goster

            fr.R_TUR = "DATA"
            fr.R_DOSYA = "r_muavinbak.frx"
            fr.R_VERI = DT
            fr.R_SQL = ""
            fr.MdiParent = F_ANA
            fr.Show()


            FARE(Me, 0)
        Else

        End If


    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        ' Closing the form disposes it directly.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Enables the amount comparison for the Borçlu and Alacaklı captions and changes its label.
    ''' Bakiyesiz clears and disables it. Other captions leave the controls as they were.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        If ComboBox1.Text = Sozlukde_Bul("Borçlu", L_LISAN) Then
            ComboBox3.Enabled = True
            TextBox1.Enabled = True
            Label3.Text = Sozlukde_Bul("Borç Toplamı", L_LISAN)
        End If

        If ComboBox1.Text = Sozlukde_Bul("Alacaklı", L_LISAN) Then
            ComboBox3.Enabled = True
            TextBox1.Enabled = True
            Label3.Text = Sozlukde_Bul("Alacak Toplamı", L_LISAN)
        End If

        If ComboBox1.Text = Sozlukde_Bul("Bakiyesiz", L_LISAN) Then
            Label3.Text = ""
            ComboBox3.Text = ""

            ComboBox3.Enabled = False
            TextBox1.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Each KeyPress handler below moves focus on Enter and sets e.Handled so the key is not passed
    ''' on to the control. The chains are ComboBox4 to ComboBox2 to Ttextbox1, ComboBox1 to
    ''' ComboBox3 to TextBox1 to HL_LISTE1, and ComboBox5 to HL_LISTE1.
    ''' </summary>
    Private Sub ComboBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress
        If e.KeyChar = vbCr Then
            Ttextbox1.Focus()
            e.Handled = True
        End If
    End Sub
    Private Sub ComboBox4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox4.KeyPress
        If e.KeyChar = vbCr Then
            ComboBox2.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        If e.KeyChar = vbCr Then
            ComboBox3.Focus()
            e.Handled = True
        End If
    End Sub
    Private Sub ComboBox3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox3.KeyPress
        If e.KeyChar = vbCr Then
            TextBox1.Focus()
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = vbCr Then
            HL_LISTE1.Focus()
            e.Handled = True
        End If
    End Sub
    Private Sub ComboBox5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox5.KeyPress
        If e.KeyChar = vbCr Then
            HL_LISTE1.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Moves focus to Button1 on Enter.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = vbCr Then
            Button1.Focus()
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Resets the movement box and selects the first ComboBox5 entry, then enables the controls
    ''' each report type uses. The captions are compared as translated text, as in Button1_Click.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        CheckBox1.Checked = False
        ' Setting SelectedIndex on an empty list throws ArgumentOutOfRangeException. The empty
        ' Catch lets the rest of the handler run when ComboBox5 has no entries yet.
        Try
            Me.ComboBox5.SelectedIndex = 0
        Catch ex As Exception
        End Try


        If ComboBox4.Text = Sozlukde_Bul("Genel Mizan", L_LISAN) Then
            Ttextbox1.Enabled = False
            Ttextbox2.Enabled = False
            ComboBox5.Enabled = False
            ComboBox1.Enabled = True
            ComboBox3.Enabled = True
            TextBox1.Enabled = True
            CheckBox1.Enabled = True
            HL_LISTE2.Enabled = True

        ElseIf ComboBox4.Text = Sozlukde_Bul("Hesap Durumu", L_LISAN) Then
            ' The account status report uses the dates and the level combo. The balance and amount
            ' filters are disabled here.
            Ttextbox1.Enabled = True
            Ttextbox2.Enabled = True
            ComboBox5.Enabled = True
            ComboBox1.Enabled = False
            ComboBox3.Enabled = False
            TextBox1.Enabled = False
            CheckBox1.Enabled = False
            HL_LISTE2.Enabled = True

        ElseIf ComboBox4.Text = Sozlukde_Bul("Muavin Defter", L_LISAN) Then
            ' The ledger types use the dates and code range only. HL_LISTE2 is not touched, so it
            ' keeps whatever state the previous type left.
            Ttextbox1.Enabled = True
            Ttextbox2.Enabled = True
            ComboBox5.Enabled = False
            ComboBox1.Enabled = False
            ComboBox3.Enabled = False
            TextBox1.Enabled = False
            CheckBox1.Enabled = False


        ElseIf ComboBox4.Text = Sozlukde_Bul("Muavin Defter Bakiyeli", L_LISAN) Then

            Ttextbox1.Enabled = True
            Ttextbox2.Enabled = True
            ComboBox5.Enabled = False
            ComboBox1.Enabled = False
            ComboBox3.Enabled = False
            TextBox1.Enabled = False
            CheckBox1.Enabled = False

        ElseIf ComboBox4.Text = Sozlukde_Bul("Tarih Arası Mizan", L_LISAN) Then

            ' The date-range balance listing uses the dates, the movement box and the level combo
            ' that Mizan reads.
            Ttextbox1.Enabled = True
            Ttextbox2.Enabled = True

            ComboBox1.Enabled = False
            ComboBox3.Enabled = False
            TextBox1.Enabled = False
            CheckBox1.Enabled = True
            ComboBox5.Enabled = True
            HL_LISTE2.Enabled = True

        End If
    End Sub
End Class
