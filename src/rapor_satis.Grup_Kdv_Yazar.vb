' Produces three sales reports by joining the form's filter choices straight into SQL text: totals
' per stock group with shares and a second amount per group, VAT per rate, and totals per author.
' Each method reads the same controls for document type, warehouse, stock groups, reference types
' and branch. It runs the query through SQL_TABLO, fills computed columns in memory and opens the
' named report file in a viewer that is a child of F_ANA. grp_sat issues one more query per group
' row to fill its second pair of columns.
Imports eyaz.eyazdll4
Partial Public Class rapor_satis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums amount and quantity per four-level stock group, then adds each group's share of the
    ''' totals and that group's totals over a_tur 12 and 13 lines. It passes two copies of the table
    ''' to r_satisgrp.frx.
    ''' </summary>
    Sub grp_sat()
        Dim x As Integer = 0
        Dim topl_Tut As Double = 0
        Dim Topl_Mik As Double = 0
        Dim DT As DataTable = New DataTable
        Dim DT1 As DataTable = New DataTable
        Dim DTI As DataTable = New DataTable
        Dim fatursor As String
        Dim FFAT, FDEP As String
        Dim st_grup1 As String = ""
        Dim st_grup2 As String = ""
        Dim st_grup3 As String = ""
        Dim st_grup4 As String = ""
        Dim st_grup5 As String = ""
        Dim st_grup6 As String = ""
        FFAT = CbM_Belge.X_Secilenler("ID")
        ' With no document type chosen, the filter falls back to the sales invoice types from
        ' SatisFatGetir. Chosen ids are inserted as given.
        If FFAT = "" Then
            fatursor = " AND ("
            fatursor = fatursor & "dbo." & KUL.tper & "stkhdet.a_fattur IN( " & SatisFatGetir() & "))"
        Else
            fatursor = " AND (dbo." & KUL.tper & "stkhdet.a_fattur IN( " & FFAT & "))"
        End If
        FDEP = ""
        If CbM_Depo.X_Secilenler("ID") <> "" Then
            FDEP = "AND (" & KUL.tper & "stkhdet.a_ambar_id IN( " & CbM_Depo.X_Secilenler("ID") & "))"
        Else
            FDEP = ""
        End If
        ' A group level set to the "all" entry adds nothing. Otherwise the trimmed name is
        ' compared, with quotes doubled so it stays one literal. Groups 5 and 6 come from free
        ' text boxes and are not trimmed.
        If SGruplar1.G1.Text = XL_Tumu Then
            st_grup1 = ""
        Else
            st_grup1 = " AND (" & KUL.tfrm & "stok.a_grup1 =N'" & Trim(SGruplar1.G1.Text).Replace("'", "''") & "')"
        End If
        If SGruplar1.G2.Text = XL_Tumu Then
            st_grup2 = ""
        Else
            st_grup2 = " AND (" & KUL.tfrm & "stok.a_grup2 =N'" & Trim(SGruplar1.G2.Text).Replace("'", "''") & "')"
        End If
        If SGruplar1.G3.Text = XL_Tumu Then
            st_grup3 = ""
        Else
            st_grup3 = " AND (" & KUL.tfrm & "stok.a_grup3 =N'" & Trim(SGruplar1.G3.Text).Replace("'", "''") & "')"
        End If
        If SGruplar1.G4.Text = XL_Tumu Then
            st_grup4 = ""
        Else
            st_grup4 = " AND (" & KUL.tfrm & "stok.a_grup4 =N'" & Trim(SGruplar1.G4.Text).Replace("'", "''") & "')"
        End If
        If TextBox8.Text <> "" Then
            st_grup5 = " AND (" & KUL.tfrm & "stok.a_grup5 =N'" & TextBox8.Text.Replace("'", "''") & "')"
        Else
            st_grup5 = ""
        End If
        If TextBox9.Text <> "" Then
            st_grup6 = " AND (" & KUL.tfrm & "stok.a_grup6 =N'" & TextBox9.Text.Replace("'", "''") & "')"
        Else
            st_grup6 = ""
        End If
        Dim FRM As FR_Goster
        FARE(Me, 1)
        Dim SQL As String
        SQL = ""
        SQL = SQL & "SELECT dbo." & KUL.tfrm & "stok.a_grup1, dbo." & KUL.tfrm & "stok.a_grup2, dbo." & KUL.tfrm & "stok.a_grup3, dbo." & KUL.tfrm & "stok.a_grup4,"
        SQL = SQL & " SUM(dbo." & KUL.tper & "stkhdet.a_tutar) AS toplam, "
        SQL = SQL & " SUM(dbo." & KUL.tper & "stkhdet.a_mik) AS mik, "
        ' i_toplam, i_mik, Yuzde_Tut, Yuzde_Mik and Fark start as 0.0 so the table has writable
        ' numeric columns, which the loop below fills.
        SQL = SQL & " 0.0 AS i_toplam, "
        SQL = SQL & " 0.0 AS i_mik, "
        SQL = SQL & " N'" & KUL.FIRAD.Replace("'", "''") & "' as firma, "
        ' Commas in the warehouse names are turned into dashes, so several names print as one
        ' heading value.
        SQL = SQL & " N'" & TIRNAK_TEM(CbM_Depo.X_Secilenler("AD")).Replace(",", "-") & "' as depo, "
        SQL = SQL & " N'" & TbTarih1.TextBox1.Text.Replace("'", "''") & "' as itar, "
        SQL = SQL & " N'" & TbTarih2.TextBox1.Text.Replace("'", "''") & "' as star, "
        SQL = SQL & " 0.0 As Yuzde_Tut, 0.0 As Yuzde_Mik, "
        SQL = SQL & " 0.0 As Fark "
        ' The WHERE conditions on stkhdet columns reject the NULL rows of the outer join, so
        ' groups whose items have no line in range do not appear.
        SQL = SQL & " FROM dbo." & KUL.tfrm & "stok LEFT OUTER JOIN"
        SQL = SQL & " dbo." & KUL.tper & "stkhdet ON dbo." & KUL.tfrm & "stok.a_id = dbo." & KUL.tper & "stkhdet.a_stok_id"
        ' TarihUk supplies the date text for the comparison, while the itar and star columns keep
        ' the typed text. BETWEEN includes both ends.
        SQL = SQL & " WHERE (dbo." & KUL.tper & "stkhdet.a_tarih BETWEEN N'" & TbTarih1.TarihUk & "'AND "
        SQL = SQL & " N'" & TbTarih2.TarihUk & "') " & FDEP & fatursor & st_grup1 & st_grup2 & st_grup3 & st_grup4 & st_grup5 & st_grup6 & ""
        If CbMs1.X_Secilenler("AD") <> "" Then
            SQL = SQL & " AND (" & KUL.tfrm & "stok.a_reftip IN(" & CbMs1.X_Secilenler("AD") & "))"
        End If
        ' Chosen branches still keep lines with no branch. With none chosen, only lines without a
        ' branch are counted.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            SQL = SQL & " AND (" & KUL.tper & "stkhdet.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhdet.a_sube_id IS NULL )"
        Else
            SQL = SQL & " AND (" & KUL.tper & "stkhdet.a_sube_id IS NULL)"
        End If
        SQL = SQL & " GROUP BY dbo." & KUL.tfrm & "stok.a_grup1, dbo." & KUL.tfrm & "stok.a_grup2, dbo." & KUL.tfrm & "stok.a_grup3, dbo." & KUL.tfrm & "stok.a_grup4"
        SQL = SQL & " ORDER BY dbo." & KUL.tfrm & "stok.a_grup1, dbo." & KUL.tfrm & "stok.a_grup2, dbo." & KUL.tfrm & "stok.a_grup3, dbo." & KUL.tfrm & "stok.a_grup4"
        ' The same query runs twice so the report gets two separate tables. DT1's rows are updated
        ' using DT's row index, which relies on both results coming back in the same ORDER BY
        ' order.
        DT = SQL_TABLO(SQL, "VERI", True, True, True)
        DT1 = SQL_TABLO(SQL, "VERI", True, True, True)
        topl_Tut = 0
        Topl_Mik = 0
        ' Totals over all groups feed the percentages. For example, a group with toplam 250 out of
        ' 1000 gets Yuzde_Tut 25, and a zero total gives 0 instead of a division by zero.
        For x = 0 To DT.Rows.Count - 1
            topl_Tut = topl_Tut + NULD(DT, x, "toplam")
            Topl_Mik = Topl_Mik + NULD(DT, x, "mik")
        Next
        ' From here fatursor selects lines by a_tur 12 and 13 instead of the chosen document
        ' types. The stock group conditions are replaced per row, the date, warehouse, reference
        ' and branch filters stay, and the group 5 and 6 conditions are not applied.
        fatursor = " AND ("
        fatursor = fatursor & "dbo." & KUL.tper & "stkhdet.a_tur IN(12,13) "
        fatursor = fatursor & ")"
        For x = 0 To DT.Rows.Count - 1
            DT.Rows(x)("Yuzde_Tut") = If(topl_Tut = 0, 0.0, 100 * NULD(DT, x, "toplam") / topl_Tut)
            DT.Rows(x)("Yuzde_Mik") = If(Topl_Mik = 0, 0.0, 100 * NULD(DT, x, "mik") / Topl_Mik)
            DT1.Rows(x)("Yuzde_Tut") = If(topl_Tut = 0, 0.0, 100 * NULD(DT, x, "toplam") / topl_Tut)
            DT1.Rows(x)("Yuzde_Mik") = If(Topl_Mik = 0, 0.0, 100 * NULD(DT, x, "mik") / Topl_Mik)
            ' Each row's own four group values become exact-match conditions, so the inner query
            ' is limited to that row's group.
            st_grup1 = " AND (" & KUL.tfrm & "stok.a_grup1 =N'" & NULA(DT, x, "a_grup1").Replace("'", "''") & "')"
            st_grup2 = " AND (" & KUL.tfrm & "stok.a_grup2 =N'" & NULA(DT, x, "a_grup2").Replace("'", "''") & "')"
            st_grup3 = " AND (" & KUL.tfrm & "stok.a_grup3 =N'" & NULA(DT, x, "a_grup3").Replace("'", "''") & "')"
            st_grup4 = " AND (" & KUL.tfrm & "stok.a_grup4 =N'" & NULA(DT, x, "a_grup4").Replace("'", "''") & "')"
            SQL = ""
            SQL = SQL & "SELECT dbo." & KUL.tfrm & "stok.a_grup1, dbo." & KUL.tfrm & "stok.a_grup2, dbo." & KUL.tfrm & "stok.a_grup3, dbo." & KUL.tfrm & "stok.a_grup4,"
            SQL = SQL & " SUM(dbo." & KUL.tper & "stkhdet.a_tutar) AS toplam, "
            SQL = SQL & " SUM(dbo." & KUL.tper & "stkhdet.a_mik) AS mik "
            SQL = SQL & " FROM dbo." & KUL.tfrm & "stok LEFT OUTER JOIN"
            SQL = SQL & " dbo." & KUL.tper & "stkhdet ON dbo." & KUL.tfrm & "stok.a_id = dbo." & KUL.tper & "stkhdet.a_stok_id"
            SQL = SQL & " WHERE (dbo." & KUL.tper & "stkhdet.a_tarih BETWEEN N'" & TbTarih1.TarihUk & "'AND "
            SQL = SQL & " N'" & TbTarih2.TarihUk & "') " & FDEP & fatursor & st_grup1 & st_grup2 & st_grup3 & st_grup4 & ""
            If CbMs1.X_Secilenler("AD") <> "" Then
                SQL = SQL & " AND (" & KUL.tfrm & "stok.a_reftip IN(" & CbMs1.X_Secilenler("AD") & "))"
            End If
            If CbM_Sube.X_Secilenler("ID") <> "" Then
                SQL = SQL & " AND (" & KUL.tper & "stkhdet.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhdet.a_sube_id IS NULL )"
            Else
                SQL = SQL & " AND (" & KUL.tper & "stkhdet.a_sube_id IS NULL)"
            End If
            SQL = SQL & " GROUP BY dbo." & KUL.tfrm & "stok.a_grup1, dbo." & KUL.tfrm & "stok.a_grup2, dbo." & KUL.tfrm & "stok.a_grup3, dbo." & KUL.tfrm & "stok.a_grup4"
            ' Only the first row of the result is read. Grouping on all four exact group values
            ' gives at most one row.
            DTI = SQL_TABLO(SQL, "VERI", True, True, True)
            DT.Rows(x)("i_toplam") = NULD(DTI, 0, "toplam")
            DT.Rows(x)("i_mik") = NULD(DTI, 0, "mik")
            DT1.Rows(x)("i_toplam") = NULD(DTI, 0, "toplam")
            DT1.Rows(x)("i_mik") = NULD(DTI, 0, "mik")
            ' Fark is the group's amount minus its a_tur 12 and 13 amount, for example 1000 − 150
            ' = 850.
            DT.Rows(x)("Fark") = NULD(DT, x, "toplam") - NULD(DT, x, "i_toplam")
            DT1.Rows(x)("Fark") = NULD(DT, x, "toplam") - NULD(DT, x, "i_toplam")
        Next
        FRM = New FR_Goster
        ' "DATA1" goes with filling both R_VERI and R_VERI1, as the discount report in this class
        ' also does.
        FRM.R_TUR = "DATA1"
        FRM.R_DOSYA = "r_satisgrp.frx"
        FRM.R_VERI = DT
        FRM.R_VERI1 = DT1
        FRM.R_SQL = ""
        FRM.MdiParent = F_ANA
        FRM.Show()
    End Sub
    ''' <summary>
    ''' Sums the line VAT amount per rate in a_kdv for the chosen dates, document types, warehouses
    ''' and branches, and opens r_satiskdv.frx.
    ''' </summary>
    Sub kdv_sat()
        Dim DT As DataTable = New DataTable
        Dim fatursor, FDEP As String
        Dim FFAT As String
        FFAT = CbM_Belge.X_Secilenler("ID")
        If FFAT = "" Then
            fatursor = " AND ("
            fatursor = fatursor & "dbo." & KUL.tper & "stkhdet.a_fattur IN( " & SatisFatGetir() & "))"
        Else
            fatursor = " AND (dbo." & KUL.tper & "stkhdet.a_fattur IN ( " & FFAT & "))"
        End If
        FDEP = ""
        If CbM_Depo.X_Secilenler("ID") <> "" Then
            FDEP = "AND (" & KUL.tper & "stkhdet.a_ambar_id IN( " & CbM_Depo.X_Secilenler("ID") & "))"
        Else
            FDEP = ""
        End If
        Dim FRM As FR_Goster
        FARE(Me, 1)
        Dim SQL As String
        SQL = ""
        SQL = SQL & "SELECT TOP 10000000 SUM(a_kdvtut) AS toplam, "
        ' The firm, warehouse and date columns are constants repeated on every row, so the report
        ' can print them in its header.
        SQL = SQL & " N'" & KUL.FIRAD.Replace("'", "''") & "' AS firma, "
        SQL = SQL & " N'" & TIRNAK_TEM(CbM_Depo.X_Secilenler("AD")).Replace(",", "-") & "' AS depo, "
        SQL = SQL & " N'" & TbTarih1.TextBox1.Text.Replace("'", "''") & "' AS itar,  "
        SQL = SQL & " N'" & TbTarih2.TextBox1.Text.Replace("'", "''") & "' AS star,  "
        SQL = SQL & " a_kdv"
        SQL = SQL & " FROM dbo." & KUL.tper & "stkhdet"
        ' No stock table is joined, so no stock group or reference type filter applies here.
        SQL = SQL & " WHERE (a_tarih BETWEEN N'" & TbTarih1.TarihUk & "' AND N'" & TbTarih2.TarihUk & "')" & FDEP & fatursor & ""
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            SQL = SQL & " AND (" & KUL.tper & "stkhdet.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhdet.a_sube_id IS NULL )"
        Else
            SQL = SQL & " AND (" & KUL.tper & "stkhdet.a_sube_id IS NULL)"
        End If
        ' Each VAT rate gives one row, in rising rate order.
        SQL = SQL & " GROUP BY a_kdv"
        SQL = SQL & " ORDER BY a_kdv"
        DT = SQL_TABLO(SQL, "VERI", True, True, True)
        FRM = New FR_Goster
        FRM.R_TUR = "DATA"
        FRM.R_DOSYA = "r_satiskdv.frx"
        FRM.R_VERI = DT
        FRM.R_SQL = ""
        FRM.MdiParent = F_ANA
        FRM.Show()
        TbTarih1.Focus()
    End Sub
    ''' <summary>
    ''' Totals quantity and amount per author with each author's share of the totals, and opens
    ''' r_satyazgrp.frx.
    ''' </summary>
    Sub Yazar_satis()
        Dim x As Integer = 0
        Dim topl_Tut As Double = 0
        Dim Topl_Mik As Double = 0
        Dim DT As DataTable = New DataTable
        Dim fatursor As String
        Dim FFAT As String
        Dim FDEP As String
        Dim st_grup1 As String = ""
        Dim st_grup2 As String = ""
        Dim st_grup3 As String = ""
        Dim st_grup4 As String = ""
        Dim st_grup5 As String = ""
        Dim st_grup6 As String = ""
        FFAT = CbM_Belge.X_Secilenler("ID")
        If FFAT = "" Then
            fatursor = " AND ("
            fatursor = fatursor & "dbo." & KUL.tper & "stkhdet.a_fattur IN( " & SatisFatGetir() & "))"
        Else
            fatursor = " AND (dbo." & KUL.tper & "stkhdet.a_fattur IN (" & FFAT & "))"
        End If
        FDEP = ""
        If CbM_Depo.X_Secilenler("ID") <> "" Then
            FDEP = "AND (" & KUL.tper & "stkhdet.a_ambar_id IN( " & CbM_Depo.X_Secilenler("ID") & "))"
        Else
            FDEP = ""
        End If
        If SGruplar1.G1.Text = XL_Tumu Then
            st_grup1 = ""
        Else
            st_grup1 = " AND (" & KUL.tfrm & "stok.a_grup1 =N'" & Trim(SGruplar1.G1.Text).Replace("'", "''") & "')"
        End If
        If SGruplar1.G2.Text = XL_Tumu Then
            st_grup2 = ""
        Else
            st_grup2 = " AND (" & KUL.tfrm & "stok.a_grup2 =N'" & Trim(SGruplar1.G2.Text).Replace("'", "''") & "')"
        End If
        If SGruplar1.G3.Text = XL_Tumu Then
            st_grup3 = ""
        Else
            st_grup3 = " AND (" & KUL.tfrm & "stok.a_grup3 =N'" & Trim(SGruplar1.G3.Text).Replace("'", "''") & "')"
        End If
        If SGruplar1.G4.Text = XL_Tumu Then
            st_grup4 = ""
        Else
            st_grup4 = " AND (" & KUL.tfrm & "stok.a_grup4 =N'" & Trim(SGruplar1.G4.Text).Replace("'", "''") & "')"
        End If
        If TextBox8.Text <> "" Then
            st_grup5 = " AND (" & KUL.tfrm & "stok.a_grup5 =N'" & TextBox8.Text.Replace("'", "''") & "')"
        Else
            st_grup5 = ""
        End If
        If TextBox9.Text <> "" Then
            st_grup6 = " AND (" & KUL.tfrm & "stok.a_grup6 =N'" & TextBox9.Text.Replace("'", "''") & "')"
        Else
            st_grup6 = ""
        End If
        Dim FRM As FR_Goster
        FARE(Me, 1)
        Dim SQL As String
        SQL = ""
        SQL = SQL & "SELECT TOP 10000000 " & KUL.tfrm & "yazar.a_kod, " & KUL.tfrm & "yazar.a_adi, SUM(" & KUL.tper & "stkhdet.a_mik) AS Miktar, SUM(" & KUL.tper & "stkhdet.a_tutar) AS Tutar, "
        SQL = SQL & " 0.0 As Yuzde_Tut, 0.0 As Yuzde_Mik "
        ' The right outer joins keep lines whose item has no author row. Those lines are summed
        ' into one row with a NULL code and name.
        SQL = SQL & " FROM " & KUL.tfrm & "yazar RIGHT OUTER JOIN"
        SQL = SQL & " " & KUL.tfrm & "stok ON " & KUL.tfrm & "yazar.a_id = " & KUL.tfrm & "stok.a_yazar RIGHT OUTER JOIN"
        SQL = SQL & " " & KUL.tper & "stkhdet ON " & KUL.tfrm & "stok.a_id = " & KUL.tper & "stkhdet.a_stok_id"
        ' Dates go through TTAR.TR2UK here, rather than the TarihUk property the other two reports
        ' use.
        SQL = SQL & " WHERE (" & KUL.tper & "stkhdet.a_tarih BETWEEN N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text) & "' AND N'" & TTAR.TR2UK(TbTarih2.TextBox1.Text) & "')"
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            SQL = SQL & " AND (" & KUL.tper & "stkhdet.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhdet.a_sube_id IS NULL )"
        Else
            SQL = SQL & " AND (" & KUL.tper & "stkhdet.a_sube_id IS NULL)"
        End If
        If CbMs1.X_Secilenler("AD") <> "" Then
            SQL = SQL & " AND (" & KUL.tfrm & "stok.a_reftip IN(" & CbMs1.X_Secilenler("AD") & "))"
        End If
        ' Each filter is appended after a space, and empty strings add nothing. FDEP starts with
        ' AND without a space of its own, so this leading space is what separates it.
        SQL = SQL & " " & fatursor
        SQL = SQL & " " & FDEP
        SQL = SQL & " " & st_grup1
        SQL = SQL & " " & st_grup2
        SQL = SQL & " " & st_grup3
        SQL = SQL & " " & st_grup4
        SQL = SQL & " " & st_grup5
        SQL = SQL & " " & st_grup6
        SQL = SQL & " GROUP BY " & KUL.tfrm & "yazar.a_kod, " & KUL.tfrm & "yazar.a_adi"
        ' Authors are ordered by amount, then by quantity, largest first.
        SQL = SQL & " ORDER BY SUM(" & KUL.tper & "stkhdet.a_tutar) DESC, SUM(" & KUL.tper & "stkhdet.a_mik) DESC"
        DT = SQL_TABLO(SQL, "VERI", True, True, True)
        topl_Tut = 0
        Topl_Mik = 0

        ' Totals come from the rows already returned, so each percentage is a share within this
        ' result. For example, amounts 300 and 700 give Yuzde_Tut 30 and 70, and zero totals give
        ' 0.
        For x = 0 To DT.Rows.Count - 1
            topl_Tut = topl_Tut + NULD(DT, x, "Tutar")
            Topl_Mik = Topl_Mik + NULD(DT, x, "Miktar")
        Next
        For x = 0 To DT.Rows.Count - 1
            DT.Rows(x)("Yuzde_Tut") = If(topl_Tut = 0, 0.0, 100 * NULD(DT, x, "Tutar") / topl_Tut)
            DT.Rows(x)("Yuzde_Mik") = If(Topl_Mik = 0, 0.0, 100 * NULD(DT, x, "Miktar") / Topl_Mik)
        Next
        FRM = New FR_Goster
        FRM.R_TUR = "DATA"
        FRM.R_DOSYA = "r_satyazgrp.frx"
        FRM.R_VERI = DT
        FRM.R_SQL = ""
        FRM.MdiParent = F_ANA
        FRM.Show()
        TbTarih1.Focus()
    End Sub
End Class
