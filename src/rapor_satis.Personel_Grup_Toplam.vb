' Three report builders for sales by staff member, each assembling one SQL string from the form's
' filter controls, running it through SQL_TABLO and handing the table to a new FR_Goster shown
' inside F_ANA. Two of them list rows per staff member, date, customer and document type name, one
' totalling amounts net of VAT for r_satpercgrpgun.frx, the other totalling gross amounts with
' customer balances for r_satpercgrp.frx. The third totals per staff member and document type and
' splits each total into a sales column and a column for types 12 and 13. Stock movement and
' document type tables take the KUL.tper prefix, while stok, cari and personel take KUL.tfrm. The
' two listing methods put the chosen staff IDs into PER before filtering on them.
Imports DevExpress.XtraNavBar.ViewInfo
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports eyaz.eyazdll4
Imports System.Data.SqlClient
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports eyaz

Partial Public Class rapor_satis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists sales per staff member for each date, customer and document type, summing amounts net
    ''' of VAT; only the document type, staff and branch filters apply here, with no stock group or
    ''' warehouse filter.
    ''' </summary>
    Sub persatgrupgun()
        Dim sqlstr = ""
        Dim data As DataTable = New DataTable
        Dim secim As String = ""
        Dim pers As String = ""
        ' The staff names only feed the SPER caption, so quotes are stripped rather than doubled.
        pers = CbMs_Personel.X_Secilenler("AD")
        pers = pers.Replace("'", "")

        sqlstr = ""
        sqlstr = ""
        sqlstr &= "SELECT TOP 100 PERCENT " & KUL.tper & "maxid.a_adi AS Islem, " & KUL.tfrm & "personel.a_kod AS Per_Kod, " & KUL.tfrm & "personel.a_adi AS Per_Ad, " & KUL.tper & "stkhdet.a_perid, "
        ' Stok_Kod is a blank constant and Stok_Ad is the lowest stock name in the group, since
        ' stock is not a grouping key.
        sqlstr &= " " & KUL.tper & "stkhmas.a_tarih, SUM(" & KUL.tper & "stkhdet.a_tutar - " & KUL.tper & "stkhdet.a_kdvtut) AS Toplam, " & KUL.tfrm & "cari.a_kod, " & KUL.tfrm & "cari.a_adi, ' ' AS Stok_Kod, MIN(" & KUL.tfrm & "stok.a_adi) AS Stok_Ad "
        ' Say is 1 on every row, so the report can count rows by summing it.
        sqlstr &= ", 1 As Say"
        sqlstr &= " , N'" & TbTarih1.TextBox1.Text.Replace("'", "''") & "' As BTAR "
        sqlstr &= " , N'" & TbTarih2.TextBox1.Text.Replace("'", "''") & "' As STAR "
        sqlstr &= " , N'" & pers & "' As SPER "
        sqlstr &= " , N'" & KUL.FIRAD.Replace("'", "''") & "' As FIRMA "
        sqlstr &= " FROM " & KUL.tper & "stkhdet INNER JOIN"
        ' A detail line is matched to its header by document type and document id only; a_gc is
        ' not part of this join.
        sqlstr &= " " & KUL.tper & "stkhmas ON " & KUL.tper & "stkhdet.a_fattur = " & KUL.tper & "stkhmas.a_tur AND " & KUL.tper & "stkhdet.a_fatid = " & KUL.tper & "stkhmas.a_id INNER JOIN"
        sqlstr &= " " & KUL.tfrm & "cari ON " & KUL.tper & "stkhmas.a_cari_id = " & KUL.tfrm & "cari.a_id INNER JOIN"
        sqlstr &= " " & KUL.tfrm & "stok ON " & KUL.tper & "stkhdet.a_stok_id = " & KUL.tfrm & "stok.a_id INNER JOIN"
        ' maxid supplies the document type name shown as Islem; personel is an outer join, so
        ' lines with no matching staff keep their totals with null staff code and name.
        sqlstr &= " " & KUL.tper & "maxid ON " & KUL.tper & "stkhdet.a_fattur = " & KUL.tper & "maxid.a_id LEFT OUTER JOIN"
        sqlstr &= " " & KUL.tfrm & "personel ON " & KUL.tper & "stkhdet.a_perid = " & KUL.tfrm & "personel.a_id"

        secim = CbM_Belge.X_Secilenler("ID")
        ' With no document type chosen, the type list from SatisFatGetir is used.
        If secim = "" Then
            sqlstr &= " WHERE (" & KUL.tper & "stkhdet.a_fattur IN( " & SatisFatGetir() & "))"
        Else
            sqlstr &= " WHERE (" & KUL.tper & "stkhdet.a_fattur IN ( " & secim & "))"
        End If
        ' PER receives the chosen staff IDs; an empty list leaves every staff member in.
        PER = CbMs_Personel.X_Secilenler("ID")
        If PER <> "" Then sqlstr &= "  AND (" & KUL.tper & "stkhdet.a_perid IN(" & PER & "))"
        ' Chosen branches also match detail lines with no branch; with none chosen, only lines
        ' with no branch are listed.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            sqlstr &= " AND (" & KUL.tper & "stkhdet.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhdet.a_sube_id IS NULL )"
        Else
            sqlstr &= " AND (" & KUL.tper & "stkhdet.a_sube_id IS NULL)"
        End If
        sqlstr &= " GROUP BY " & KUL.tper & "stkhdet.a_perid, " & KUL.tper & "stkhmas.a_tarih, " & KUL.tfrm & "cari.a_kod, " & KUL.tfrm & "cari.a_adi, " & KUL.tfrm & "personel.a_kod, " & KUL.tfrm & "personel.a_adi, " & KUL.tper & "maxid.a_adi"
        ' The date range is applied after grouping, which works because stkhmas.a_tarih is a
        ' grouping key; BETWEEN keeps both end dates.
        sqlstr &= " HAVING (" & KUL.tper & "stkhmas.a_tarih BETWEEN N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text).Replace("'", "''") & "' AND N'" & TTAR.TR2UK(TbTarih2.TextBox1.Text).Replace("'", "''") & "')"
        ' Ordering by staff id keeps each person's rows together for the report.
        sqlstr &= " ORDER BY " & KUL.tper & "stkhdet.a_perid"
        data = SQL_TABLO(sqlstr, "VERI", T, T, T)
        Dim f As FR_Goster = New FR_Goster
        f.R_TUR = "DATA" : f.R_DOSYA = "r_satpercgrpgun.frx" : f.R_VERI = data : f.R_SQL = ""
        f.MdiParent = genel.F_ANA : f.Show()
        FARE(Me, 0)
        TbTarih1.Focus()
    End Sub
    ''' <summary>
    ''' Same listing as persatgrupgun, but Toplam is the amount including VAT, customer balance
    ''' columns are added, and the stock group and reference type filters apply too.
    ''' </summary>
    Sub persatgrup()
        Dim sqlstr = ""
        Dim data As DataTable = New DataTable
        Dim satmas As String, belge As String
        Dim pers As String = ""
        Dim grp1 As String = "", grp2 As String = "", grp3 As String = "", grp4 As String = "", grp5 As String = "", grp6 As String = ""
        ' Groups 1 to 4 add no filter when their combo shows XL_Tumu; groups 5 and 6 come from
        ' text boxes and add none when empty.
        If SGruplar1.G1.Text = XL_Tumu Then grp1 = "" Else grp1 = " AND (" & KUL.tfrm & "stok.a_grup1 =N'" & Trim(SGruplar1.G1.Text).Replace("'", "''") & "')"
        If SGruplar1.G2.Text = XL_Tumu Then grp2 = "" Else grp2 = " AND (" & KUL.tfrm & "stok.a_grup2 =N'" & Trim(SGruplar1.G2.Text).Replace("'", "''") & "')"
        If SGruplar1.G3.Text = XL_Tumu Then grp3 = "" Else grp3 = " AND (" & KUL.tfrm & "stok.a_grup3 =N'" & Trim(SGruplar1.G3.Text).Replace("'", "''") & "')"
        If SGruplar1.G4.Text = XL_Tumu Then grp4 = "" Else grp4 = " AND (" & KUL.tfrm & "stok.a_grup4 =N'" & Trim(SGruplar1.G4.Text).Replace("'", "''") & "')"
        If TextBox8.Text <> "" Then grp5 = " AND (" & KUL.tfrm & "stok.a_grup5 =N'" & TextBox8.Text.Replace("'", "''") & "')" Else grp5 = ""
        If TextBox9.Text <> "" Then grp6 = " AND (" & KUL.tfrm & "stok.a_grup6 =N'" & TextBox9.Text.Replace("'", "''") & "')" Else grp6 = ""

        belge = CbM_Belge.X_Secilenler("ID")
        If belge = "" Then
            satmas = " AND ("
            satmas &= "dbo." & KUL.tper & "stkhdet.a_fattur IN( " & SatisFatGetir() & "))"
        Else
            satmas = " AND (dbo." & KUL.tper & "stkhdet.a_fattur IN (" & belge & "))"
        End If

        pers = CbMs_Personel.X_Secilenler("AD")
        pers = pers.Replace("'", "")

        sqlstr = ""
        sqlstr = ""
        sqlstr &= "SELECT TOP 100 PERCENT " & KUL.tper & "maxid.a_adi AS Islem, " & KUL.tfrm & "personel.a_kod AS Per_Kod, " & KUL.tfrm & "personel.a_adi AS Per_Ad, " & KUL.tper & "stkhdet.a_perid, "
        sqlstr &= " " & KUL.tper & "stkhmas.a_tarih, SUM(" & KUL.tper & "stkhdet.a_tutar) AS Toplam, " & KUL.tfrm & "cari.a_kod, " & KUL.tfrm & "cari.a_adi, ' ' AS Stok_Kod, MIN(" & KUL.tfrm & "stok.a_adi) AS Stok_Ad "
        ' The four balance columns are plain cari columns, so they are repeated in the GROUP BY
        ' below, and each customer's balances appear on every one of its rows.
        sqlstr &= " , " & KUL.tfrm & "cari.a_bbakiye "
        sqlstr &= " , " & KUL.tfrm & "cari.a_abakiye "
        sqlstr &= " , " & KUL.tfrm & "cari.a_bakiye "
        sqlstr &= " , " & KUL.tfrm & "cari.a_bakiyetur "
        sqlstr &= " , N'" & TbTarih1.TextBox1.Text.Replace("'", "''") & "' As BTAR "
        sqlstr &= " , N'" & TbTarih2.TextBox1.Text.Replace("'", "''") & "' As STAR "
        sqlstr &= " , N'" & pers & "' As SPER "
        sqlstr &= " , N'" & KUL.FIRAD.Replace("'", "''") & "' As FIRMA "
        sqlstr &= " FROM " & KUL.tper & "stkhdet INNER JOIN"
        sqlstr &= " " & KUL.tper & "stkhmas ON " & KUL.tper & "stkhdet.a_fattur = " & KUL.tper & "stkhmas.a_tur AND " & KUL.tper & "stkhdet.a_fatid = " & KUL.tper & "stkhmas.a_id INNER JOIN"
        sqlstr &= " " & KUL.tfrm & "cari ON " & KUL.tper & "stkhmas.a_cari_id = " & KUL.tfrm & "cari.a_id INNER JOIN"
        sqlstr &= " " & KUL.tfrm & "stok ON " & KUL.tper & "stkhdet.a_stok_id = " & KUL.tfrm & "stok.a_id INNER JOIN"
        sqlstr &= " " & KUL.tper & "maxid ON " & KUL.tper & "stkhdet.a_fattur = " & KUL.tper & "maxid.a_id LEFT OUTER JOIN"
        sqlstr &= " " & KUL.tfrm & "personel ON " & KUL.tper & "stkhdet.a_perid = " & KUL.tfrm & "personel.a_id"
        ' A fixed first condition lets every later filter start with AND; it also drops detail
        ' lines whose a_id is 0.
        sqlstr &= " WHERE(" & KUL.tper & "stkhdet.a_id <> 0)"
        sqlstr &= " " & satmas
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            sqlstr &= " AND (" & KUL.tper & "stkhdet.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhdet.a_sube_id IS NULL )"
        Else
            sqlstr &= " AND (" & KUL.tper & "stkhdet.a_sube_id IS NULL)"
        End If
        PER = CbMs_Personel.X_Secilenler("ID")
        If PER <> "" Then sqlstr &= "  AND (" & KUL.tper & "stkhdet.a_perid IN(" & PER & "))"
        If CbMs1.X_Secilenler("AD") <> "" Then sqlstr &= " AND (" & KUL.tfrm & "stok.a_reftip IN(" & CbMs1.X_Secilenler("AD") & "))"
        ' All six group filters are joined here; empty ones add nothing.
        sqlstr &= " " & grp1 & grp2 & grp3 & grp4 & grp5 & grp6 & ""
        sqlstr &= " GROUP BY " & KUL.tper & "stkhdet.a_perid, " & KUL.tper & "stkhmas.a_tarih, " & KUL.tfrm & "cari.a_kod, " & KUL.tfrm & "cari.a_adi, " & KUL.tfrm & "personel.a_kod, " & KUL.tfrm & "personel.a_adi, " & KUL.tper & "maxid.a_adi"
        sqlstr &= " , " & KUL.tfrm & "cari.a_bbakiye "
        sqlstr &= " , " & KUL.tfrm & "cari.a_abakiye "
        sqlstr &= " , " & KUL.tfrm & "cari.a_bakiye "
        sqlstr &= " , " & KUL.tfrm & "cari.a_bakiyetur "
        sqlstr &= " HAVING (" & KUL.tper & "stkhmas.a_tarih BETWEEN N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text).Replace("'", "''") & "' AND N'" & TTAR.TR2UK(TbTarih2.TextBox1.Text).Replace("'", "''") & "')"
        sqlstr &= " ORDER BY " & KUL.tper & "stkhdet.a_perid"
        data = SQL_TABLO(sqlstr, "VERI", T, T, T)
        Dim f As FR_Goster = New FR_Goster
        f.R_TUR = "DATA" : f.R_DOSYA = "r_satpercgrp.frx" : f.R_VERI = data : f.R_SQL = ""
        f.MdiParent = genel.F_ANA : f.Show()
        FARE(Me, 0)
        TbTarih1.Focus()
    End Sub
    ''' <summary>
    ''' Totals sales per staff member and document type, with separate sales and type 12/13 columns,
    ''' and opens r_satpertop.frx with the largest totals first.
    ''' </summary>
    Sub persattop()
        Dim sqlstr As String
        Dim data As DataTable = New DataTable
        Dim o As Integer = 0
        Dim belge As String, pers As String, satmas As String
        Dim depo As String
        Dim grp1 = "" : Dim grp2 = "" : Dim grp3 = "" : Dim grp4 = "" : Dim grp5 = "" : Dim grp6 = "" : Dim grp7 = ""
        belge = CbM_Belge.X_Secilenler("ID")
        If belge = "" Then
            satmas = " AND ("
            satmas &= "dbo." & KUL.tper & "stkhdet.a_fattur IN( " & SatisFatGetir() & "))"
        Else
            satmas = " AND (dbo." & KUL.tper & "stkhdet.a_fattur IN ( " & belge & "))"
        End If
        pers = CbMs_Personel.X_Secilenler("ID")
        ' pers becomes the whole AND clause here, or stays empty when no staff member is chosen.
        If pers <> "" Then pers = " AND (" & KUL.tper & "stkhdet.a_perid IN(" & pers & "))"

        depo = ""
        If CbM_Depo.X_Secilenler("ID") <> "" Then
            ' The warehouse filter reads the detail line's a_ambar_id.
            depo = "AND (" & KUL.tper & "stkhdet.a_ambar_id IN( " & CbM_Depo.X_Secilenler("ID") & "))"
        Else
            depo = ""
        End If
        If SGruplar1.G1.Text = XL_Tumu Then grp1 = "" Else grp1 = " AND (" & KUL.tfrm & "stok.a_grup1 =N'" & Trim(SGruplar1.G1.Text).Replace("'", "''") & "')"
        If SGruplar1.G2.Text = XL_Tumu Then grp2 = "" Else grp2 = " AND (" & KUL.tfrm & "stok.a_grup2 =N'" & Trim(SGruplar1.G2.Text).Replace("'", "''") & "')"
        If SGruplar1.G3.Text = XL_Tumu Then grp3 = "" Else grp3 = " AND (" & KUL.tfrm & "stok.a_grup3 =N'" & Trim(SGruplar1.G3.Text).Replace("'", "''") & "')"
        ' The group 4 filter goes into grp5 and groups 5 and 6 into grp6 and grp7, so grp4 stays
        ' empty; all seven are appended in order below.
        If SGruplar1.G4.Text = XL_Tumu Then grp5 = "" Else grp5 = " AND (" & KUL.tfrm & "stok.a_grup4 =N'" & Trim(SGruplar1.G4.Text).Replace("'", "''") & "')"
        If TextBox8.Text <> "" Then grp6 = " AND (" & KUL.tfrm & "stok.a_grup5 =N'" & TextBox8.Text.Replace("'", "''") & "')" Else grp6 = ""
        If TextBox9.Text <> "" Then grp7 = " AND (" & KUL.tfrm & "stok.a_grup6 =N'" & TextBox9.Text.Replace("'", "''") & "')" Else grp7 = ""
        sqlstr = ""
        sqlstr &= "SELECT TOP 100 PERCENT dbo." & KUL.tfrm & "personel.a_kod AS Per_Kod, dbo." & KUL.tfrm & "personel.a_adi AS Per_Adi, SUM(dbo." & KUL.tper & "stkhdet.a_tutar) AS toplam, "
        sqlstr &= " N'" & TbTarih1.TextBox1.Text.Replace("'", "''") & "' AS KIS_TAR, "
        sqlstr &= " N'" & TbTarih2.TextBox1.Text.Replace("'", "''") & "' AS KSS_TAR, "
        sqlstr &= " N'" & TIRNAK_TEM(CbM_Depo.X_Secilenler("AD")).Replace(",", "-") & "' AS KDepo_Adi, "
        ' satoplam is the group's sum when its type is in the sales list and null otherwise;
        ' a_fattur is a grouping key, so each row holds one type.
        If CbM_Belge.X_Secilenler("ID") <> "" Then
            ' Only rows of X_Liste whose DR equals T become conditions.
            data = CbM_Belge.X_Liste
            sqlstr &= " satoplam = CASE WHEN "
            For o = 0 To data.Rows.Count - 1
                If data.Rows(o).Item("DR") = T Then sqlstr &= " " & KUL.tper & "stkhdet.a_fattur = " & NULN(data, o, "ID") & "  OR"
            Next
            ' Each condition ends in "  OR"; dropping the last three characters removes only the
            ' final " OR", e.g. "a_fattur = 1  OR a_fattur = 2  OR" becomes "a_fattur = 1  OR
            ' a_fattur = 2 ".
            sqlstr = Mid(sqlstr, 1, Len(sqlstr) - 3)
            sqlstr &= " THEN SUM(dbo." & KUL.tper & "stkhdet.a_tutar) END, "
        Else
            ' With no type chosen, sales types are the maxid rows whose a_tur is SCFAT and a_deger
            ' is -1; data holds this list until the report query replaces it.
            Dim fatsql As String = ""
            fatsql = "SELECT     a_id, a_adi"
            fatsql &= " FROM " & KUL.tper & "maxid"
            fatsql &= " WHERE     (a_tur = 'SCFAT') AND (a_deger = -1)"
            data = SQL_TABLO(fatsql, "F", False, False, False)
            sqlstr &= " satoplam = CASE WHEN "
            For o = 0 To data.Rows.Count - 1
                sqlstr &= " " & KUL.tper & "stkhdet.a_fattur = " & NULN(data, o, "a_id") & "  OR"
            Next
            sqlstr = Mid(sqlstr, 1, Len(sqlstr) - 3)
            sqlstr &= " THEN SUM(dbo." & KUL.tper & "stkhdet.a_tutar) END, "
        End If

        ' iadetoplam takes the sum for types 12 and 13 only; because of the type grouping, a staff
        ' member with both sales and these types gets them on separate rows.
        sqlstr &= " iadetoplam = CASE WHEN "
        sqlstr &= " " & KUL.tper & "stkhdet.a_fattur = " & 12 & " OR"
        sqlstr &= " " & KUL.tper & "stkhdet.a_fattur = " & 13 & "  "
        sqlstr &= " THEN SUM(dbo." & KUL.tper & "stkhdet.a_tutar) END "
        sqlstr &= " FROM dbo." & KUL.tper & "stkhdet INNER JOIN"
        ' This join matches header and detail on a_gc as well as document type and id.
        sqlstr &= " dbo." & KUL.tper & "stkhmas ON dbo." & KUL.tper & "stkhdet.a_gc = dbo." & KUL.tper & "stkhmas.a_gc AND "
        sqlstr &= " dbo." & KUL.tper & "stkhdet.a_fattur = dbo." & KUL.tper & "stkhmas.a_tur AND dbo." & KUL.tper & "stkhdet.a_fatid = dbo." & KUL.tper & "stkhmas.a_id "
        sqlstr &= " INNER JOIN dbo." & KUL.tfrm & "stok ON dbo." & KUL.tper & "stkhdet.a_stok_id = dbo." & KUL.tfrm & "stok.a_id "
        sqlstr &= " LEFT OUTER JOIN dbo." & KUL.tfrm & "personel ON dbo." & KUL.tper & "stkhdet.a_perid = dbo." & KUL.tfrm & "personel.a_id "
        sqlstr &= " WHERE "
        ' Here the date range is applied before grouping, keeping both end dates.
        sqlstr &= " (" & KUL.tper & "stkhmas.a_tarih BETWEEN N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text).Replace("'", "''") & "' AND N'" & TTAR.TR2UK(TbTarih2.TextBox1.Text).Replace("'", "''") & "')"
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            sqlstr &= " AND (" & KUL.tper & "stkhmas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhmas.a_sube_id IS NULL )"
        Else
            sqlstr &= " AND (" & KUL.tper & "stkhmas.a_sube_id IS NULL)"
        End If
        If CbMs1.X_Secilenler("AD") <> "" Then sqlstr &= " AND (" & KUL.tfrm & "stok.a_reftip IN(" & CbMs1.X_Secilenler("AD") & "))"
        sqlstr &= " " & depo
        sqlstr &= " " & pers
        sqlstr &= " " & grp1
        sqlstr &= " " & grp2
        sqlstr &= " " & grp3
        sqlstr &= " " & grp4
        sqlstr &= " " & grp5
        sqlstr &= " " & grp6
        sqlstr &= " " & grp7
        ' Grouping by a_fattur gives a staff member one row per document type rather than one
        ' overall row.
        sqlstr &= " GROUP BY dbo." & KUL.tfrm & "personel.a_kod, dbo." & KUL.tfrm & "personel.a_adi, dbo." & KUL.tper & "stkhdet.a_fattur "
        ' Sorting on the raw sum puts the largest totals first, whether a row is a sales row or a
        ' type 12/13 row.
        sqlstr &= " ORDER BY SUM(dbo." & KUL.tper & "stkhdet.a_tutar) DESC"

        data = SQL_TABLO(sqlstr, "VERI", T, T, T)
        Dim f As FR_Goster = New FR_Goster
        f.R_TUR = "DATA" : f.R_DOSYA = "r_satpertop.frx" : f.R_VERI = data : f.R_SQL = ""
        f.MdiParent = genel.F_ANA : f.Show()
        FARE(Me, 0)
        TbTarih1.Focus()
    End Sub
End Class
