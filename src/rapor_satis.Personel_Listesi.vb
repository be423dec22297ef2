' Builds two per-staff sales summaries from stock movement lines joined to their document headers
' and staff records, and opens them together in a report window. Both queries share the same date
' range, branch filter and staff filter. The first limits document types to the user's selection
' or, when none is chosen, to the list from SatisFatGetir. The second ignores that selection and
' uses the fixed types 12, 13 and 88.
Imports System.Data
Imports System.Data.SqlClient
Imports eyaz.eyazdll4
Partial Public Class rapor_satis
    Inherits System.Windows.Forms.Form

    Public Sub perlis()

        Dim tablo As New DataTable(), tablo1 As New DataTable()
        Dim SORGU$
        ' Display-format dates with quotes doubled; they only appear as constant btar/star columns
        ' in each result row.
        Dim btar$ = TbTarih1.TextBox1.Text.Replace("'", "''")
        Dim star$ = TbTarih2.TextBox1.Text.Replace("'", "''")
        ' TR2UK-converted copies of the same dates feed the BETWEEN filter on the header date.
        Dim btarUK$ = TTAR.TR2UK(TbTarih1.TextBox1.Text).Replace("'", "''")
        Dim starUK$ = TTAR.TR2UK(TbTarih2.TextBox1.Text).Replace("'", "''")


        ' The selected IDs go straight into an IN list, so an empty selection adds no staff filter
        ' at all.
        Dim varsp$ = CbMs_Personel.X_Secilenler("ID")
        If varsp <> "" Then
            varsp = " AND (" & KUL.tper & "stkhdet.a_perid IN(" & varsp & "))"
        End If
        Dim varFat$ = CbM_Belge.X_Secilenler("ID")
        Dim wat1$

        ' With no document type picked, the filter falls back to the type list that SatisFatGetir
        ' returns.
        If varFat = "" Then

            wat1 = " AND ("
            wat1 = wat1 & "dbo." & KUL.tper & "stkhdet.a_fattur IN( " & SatisFatGetir() & "))"
        Else
            wat1 = " AND (dbo." & KUL.tper & "stkhdet.a_fattur IN ( " & varFat & "))"
        End If

        SORGU = ""

        ' net sums tutar minus kdvtut per line, so a line with tutar 118 and kdvtut 18 adds 100 to
        ' net while tutar gets the full 118.
        SORGU = "SELECT TOP 10000000 " & KUL.tfrm & "personel.a_kod, " & KUL.tfrm & "personel.a_adi, SUM(" & KUL.tper & "stkhdet.a_tutar - " & KUL.tper & "stkhdet.a_kdvtut) AS net, "
        SORGU = SORGU & " SUM(" & KUL.tper & "stkhdet.a_kdvtut) AS kdvtut, SUM(" & KUL.tper & "stkhdet.a_isktut) AS isktut, SUM(" & KUL.tper & "stkhdet.a_tutar) AS tutar, N'" & KUL.FIRAD.Replace("'", "''") & "' AS firma, "
        SORGU = SORGU & " N'" & btar & "' AS btar, N'" & star & "' AS star,SUM(" & KUL.tper & "stkhdet.a_mik) AS miktartop"
        SORGU = SORGU & " FROM " & KUL.tper & "stkhdet INNER JOIN"
        SORGU = SORGU & " " & KUL.tper & "stkhmas ON " & KUL.tper & "stkhdet.a_fattur = " & KUL.tper & "stkhmas.a_tur AND "
        SORGU = SORGU & " " & KUL.tper & "stkhdet.a_fatid = " & KUL.tper & "stkhmas.a_id LEFT OUTER JOIN "
        ' A LEFT OUTER JOIN keeps lines whose staff ID has no personnel record; they group
        ' together under a null code and name.
        SORGU = SORGU & " " & KUL.tfrm & "personel ON " & KUL.tper & "stkhdet.a_perid = " & KUL.tfrm & "personel.a_id"
        SORGU = SORGU & " WHERE (" & KUL.tper & "stkhmas.a_tarih BETWEEN N'" & btarUK & "' AND N'" & starUK & "')"
        ' Headers with no branch are always included. Selecting branches adds their rows, and
        ' selecting none leaves only branchless headers.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            SORGU = SORGU & " AND (" & KUL.tper & "stkhmas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhmas.a_sube_id IS NULL )"
        Else
            SORGU = SORGU & " AND (" & KUL.tper & "stkhmas.a_sube_id IS NULL)"
        End If

        SORGU = SORGU & " " & varsp
        SORGU = SORGU & " " & wat1
        SORGU = SORGU & " GROUP BY " & KUL.tfrm & "personel.a_kod, " & KUL.tfrm & "personel.a_adi"
        SORGU = SORGU & " ORDER BY " & KUL.tfrm & "personel.a_adi"
        tablo = SQL_TABLO(SORGU, "VERI", True, True, True)

        SORGU = ""

        SORGU = "SELECT TOP 10000000 " & KUL.tfrm & "personel.a_kod, " & KUL.tfrm & "personel.a_adi, SUM(" & KUL.tper & "stkhdet.a_tutar - " & KUL.tper & "stkhdet.a_kdvtut) AS net, "
        SORGU = SORGU & " SUM(" & KUL.tper & "stkhdet.a_kdvtut) AS kdvtut, SUM(" & KUL.tper & "stkhdet.a_isktut) AS isktut, SUM(" & KUL.tper & "stkhdet.a_tutar) AS tutar, N'" & KUL.FIRAD.Replace("'", "''") & "' AS firma, "
        SORGU = SORGU & " N'" & btar & "' AS btar, N'" & star & "' AS star,SUM(" & KUL.tper & "stkhdet.a_mik) AS miktartop"
        SORGU = SORGU & " FROM " & KUL.tper & "stkhdet INNER JOIN"
        SORGU = SORGU & " " & KUL.tper & "stkhmas ON " & KUL.tper & "stkhdet.a_fattur = " & KUL.tper & "stkhmas.a_tur AND "
        SORGU = SORGU & " " & KUL.tper & "stkhdet.a_fatid = " & KUL.tper & "stkhmas.a_id LEFT OUTER JOIN "
        SORGU = SORGU & " " & KUL.tfrm & "personel ON " & KUL.tper & "stkhdet.a_perid = " & KUL.tfrm & "personel.a_id"
        SORGU = SORGU & " WHERE (" & KUL.tper & "stkhmas.a_tarih BETWEEN N'" & btarUK & "' AND N'" & starUK & "')"
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            SORGU = SORGU & " AND (" & KUL.tper & "stkhmas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhmas.a_sube_id IS NULL )"
        Else
            SORGU = SORGU & " AND (" & KUL.tper & "stkhmas.a_sube_id IS NULL)"
        End If
        ' This fixed type list replaces wat1, so the user's document-type choice does not affect
        ' this table.
        SORGU = SORGU & " AND (dbo." & KUL.tper & "stkhdet.a_fattur IN (12,13,88))"

        SORGU = SORGU & " " & varsp

        SORGU = SORGU & " GROUP BY " & KUL.tfrm & "personel.a_kod, " & KUL.tfrm & "personel.a_adi"
        SORGU = SORGU & " ORDER BY " & KUL.tfrm & "personel.a_adi"
        tablo1 = SQL_TABLO(SORGU, "VERI", True, True, True)


        ' The first query's table goes to R_VERI and the fixed-type table to R_VERI1, both for the
        ' same report file.
        Dim report As New FR_Goster
        report.R_TUR = "DATA1"
        report.R_DOSYA = "r_persatis.frx"
        report.R_VERI = tablo
        report.R_VERI1 = tablo1
        report.R_SQL = ""
        report.MdiParent = genel.F_ANA
        report.Show()
        FARE(Me, 0)
        ' Focus goes back to the start-date box after the report window opens.
        TbTarih1.Focus()

    End Sub
End Class
