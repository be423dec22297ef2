' Three report routines on the sales report form: each reads the form's filter controls, builds a
' SQL Server query by string concatenation, loads the rows into a DataTable through SQL_TABLO and
' opens an FR_Goster window with a fixed .frx layout as a child of F_ANA. Table names are built by
' prefixing KUL.TPER or KUL.TFRM, so every query depends on those prefixes being set before a
' routine runs. persatdet runs two queries and hands both tables to one report, persatdetfat runs
' one query with header document number and note columns, and odesatis returns daily totals
' grouped per personnel and account. The routines share no fields; all input comes from controls
' such as TbTarih1, TbTarih2, CbM_Sube and CbM_Depo. Each ends the same way: it shows the report,
' calls FARE(Me, 0) and puts focus back on TbTarih1.
Imports eyaz

Partial Public Class rapor_satis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the detailed per-personnel sales report. The filtered line items go to VERI, and a
    ''' second table, VERI1, holds only the fixed type codes 12, 13 and 88. Both tables are sent to
    ''' r_satperdet.frx.
    ''' </summary>
    Sub persatdet()
        Dim VERI As New DataTable
        Dim VERI1 As New DataTable
        Dim SQLCOMM As String
        Dim BELGE As String

        Dim DEPO As String

        ' Each GRP string is either empty or a complete " AND (...)" clause, so all six can be
        ' appended one after another with no separator logic.
        Dim GRP1 As String = ""
        Dim GRP2 As String = ""
        Dim GRP3 As String = ""
        Dim GRP4 As String = ""

        Dim GRP5 As String = ""
        Dim GRP6 As String = ""

        ' A group combo holding XL_Tumu adds no condition. Any other value is trimmed, has its
        ' single quotes doubled and is matched with an N'' literal, so a value such as O'Neil
        ' becomes N'O''Neil'.
        If Me.SGruplar1.G1.Text = XL_Tumu Then
            GRP1 = ""
        Else
            GRP1 = " AND (" & KUL.TFRM & "stok.a_grup1 =N'" & Trim(Me.SGruplar1.G1.Text).Replace("'", "''") & "')"
        End If
        If Me.SGruplar1.G2.Text = XL_Tumu Then
            GRP2 = ""
        Else
            GRP2 = " AND (" & KUL.TFRM & "stok.a_grup2 =N'" & Trim(Me.SGruplar1.G2.Text).Replace("'", "''") & "')"
        End If
        If Me.SGruplar1.G3.Text = XL_Tumu Then
            GRP3 = ""
        Else
            GRP3 = " AND (" & KUL.TFRM & "stok.a_grup3 =N'" & Trim(Me.SGruplar1.G3.Text).Replace("'", "''") & "')"
        End If
        If Me.SGruplar1.G4.Text = XL_Tumu Then
            GRP4 = ""
        Else
            GRP4 = " AND (" & KUL.TFRM & "stok.a_grup4 =N'" & Trim(Me.SGruplar1.G4.Text).Replace("'", "''") & "')"
        End If

        ' The fifth and sixth groups come from plain text boxes, where an empty box means no
        ' filter. Unlike G1 to G4, their text is not trimmed, so a value with surrounding spaces
        ' must match exactly.
        If Me.TextBox8.Text <> "" Then
            GRP5 = " AND (" & KUL.TFRM & "stok.a_grup5 =N'" & Me.TextBox8.Text.Replace("'", "''") & "')"
        Else
            GRP5 = ""
        End If

        If Me.TextBox9.Text <> "" Then
            GRP6 = " AND (" & KUL.TFRM & "stok.a_grup6 =N'" & Me.TextBox9.Text.Replace("'", "''") & "')"
        Else
            GRP6 = ""
        End If
        Dim BEL_ID As String = Me.CbM_Belge.X_Secilenler("ID")
        ' When no document type is selected, the list from SatisFatGetir is widened with the codes
        ' 12, 13 and 88. SatisFatGetir must return at least one value, because a comma follows it
        ' directly.
        If BEL_ID = "" Then
            BELGE = " AND ("
            BELGE = BELGE & "dbo." & KUL.TPER & "stkhdet.a_fattur IN( " & SatisFatGetir() & ",12,13,88))"
        Else
            ' The selected IDs are inserted as they are, so X_Secilenler("ID") has to return a
            ' comma-separated list that is valid inside IN().
            BELGE = " AND (dbo." & KUL.TPER & "stkhdet.a_fattur IN ( " & BEL_ID & "))"
        End If

        Dim PER_ID As String = Me.CbMs_Personel.X_Secilenler("ID")
        If PER_ID <> "" Then
            ' PER_ID is reused: it first holds the selected ID list, then the finished clause.
            ' With no personnel selected it stays empty and appends nothing.
            PER_ID = " AND (" & KUL.TPER & "stkhdet.a_perid IN(" & PER_ID & "))"
        End If

        DEPO = ""
        ' DEPO has no leading space of its own; the space is added where it is appended to the
        ' query.
        If Me.CbM_Depo.X_Secilenler("ID") <> "" Then
            DEPO = "AND (" & KUL.TPER & "stkhdet.a_ambar_id IN( " & Me.CbM_Depo.X_Secilenler("ID") & "))"
        Else
            DEPO = ""
        End If

        '=================================================================================
        '=================================================================================
        SQLCOMM = ""
        ' The column list is repeated word for word in the second query, so both tables have the
        ' same shape for the report. A change here must be copied to the second query.
        SQLCOMM = SQLCOMM & "SELECT TOP 100 PERCENT " & KUL.TPER & "stkhdet.a_fattur as a_tur, " & KUL.TPER & "stkhmas.a_tarih, " & KUL.TPER & "stkhdet.a_ambar_id, " & KUL.TPER & "stkhdet.a_perid, "
        SQLCOMM = SQLCOMM & " " & KUL.TFRM & "stok.a_kod AS Stok_Kodu, " & KUL.TFRM & "stok.a_adi AS Stok_Adi, " & KUL.TPER & "stkhdet.a_mik, " & KUL.TPER & "stkhdet.a_brmfiy, "
        SQLCOMM = SQLCOMM & " " & KUL.TPER & "stkhdet.a_kdv, " & KUL.TPER & "stkhdet.a_kdvtut, " & KUL.TPER & "stkhdet.a_isk, " & KUL.TPER & "stkhdet.a_isktut, " & KUL.TPER & "stkhdet.a_tutar, "
        SQLCOMM = SQLCOMM & " " & KUL.TFRM & "personel.a_kod AS Per_Kod, " & KUL.TFRM & "personel.a_adi AS Per_Adi, " & KUL.TFRM & "cari.a_kod AS Cari_Kod, " & KUL.TFRM & "cari.a_adi AS Cari_Adi, "
        ' The date range and depot names are returned as constant columns on every row, so the
        ' report can print the chosen filters. The dates appear here as typed, while the WHERE
        ' clause uses the converted form.
        SQLCOMM = SQLCOMM & " N'" & Me.TbTarih1.TextBox1.Text.Replace("'", "''") & "' AS KIS_TAR, "
        SQLCOMM = SQLCOMM & " N'" & Me.TbTarih2.TextBox1.Text.Replace("'", "''") & "' AS KSS_TAR, "
        ' Depot names pass through TIRNAK_TEM, and their commas become dashes, so a selection of
        ' "A,B" prints as "A-B".
        SQLCOMM = SQLCOMM & " N'" & TIRNAK_TEM(Me.CbM_Depo.X_Secilenler("AD")).Replace(",", "-") & "' AS KDepo_Adi ,"
        SQLCOMM = SQLCOMM & " " & KUL.TPER & "maxid.a_deger"
        SQLCOMM = SQLCOMM & " FROM " & KUL.TPER & "stkhdet INNER JOIN"
        ' Detail rows join to their header on both a_fattur = a_tur and a_fatid = a_id, so a
        ' header id is only unique together with its type.
        SQLCOMM = SQLCOMM & " " & KUL.TPER & "stkhmas ON " & KUL.TPER & "stkhdet.a_fattur = " & KUL.TPER & "stkhmas.a_tur AND "
        SQLCOMM = SQLCOMM & " " & KUL.TPER & "stkhdet.a_fatid = " & KUL.TPER & "stkhmas.a_id LEFT OUTER JOIN"
        SQLCOMM = SQLCOMM & " " & KUL.TFRM & "stok ON " & KUL.TPER & "stkhdet.a_stok_id = " & KUL.TFRM & "stok.a_id LEFT OUTER JOIN"
        SQLCOMM = SQLCOMM & " " & KUL.TFRM & "cari ON " & KUL.TPER & "stkhdet.a_cari_id = " & KUL.TFRM & "cari.a_id LEFT OUTER JOIN"
        ' maxid is joined with INNER JOIN, so rows whose header type has no maxid row are dropped,
        ' even though stok, cari and personel are outer joins.
        SQLCOMM = SQLCOMM & " " & KUL.TFRM & "personel ON " & KUL.TPER & "stkhdet.a_perid = " & KUL.TFRM & "personel.a_id INNER JOIN "
        SQLCOMM = SQLCOMM & " " & KUL.TPER & "maxid ON " & KUL.TPER & "stkhmas.a_tur = " & KUL.TPER & "maxid.a_id"
        SQLCOMM = SQLCOMM & " WHERE "
        ' The filter is on the header date. Both ends pass through TTAR.TR2UK before being quoted,
        ' and BETWEEN includes both limits.
        SQLCOMM = SQLCOMM & " (" & KUL.TPER & "stkhmas.a_tarih BETWEEN N'" & TTAR.TR2UK(Me.TbTarih1.TextBox1.Text).Replace("'", "''") & "' AND N'" & TTAR.TR2UK(Me.TbTarih2.TextBox1.Text).Replace("'", "''") & "')"
        ' With branches selected, rows from those branches and rows with no branch are returned.
        ' With none selected, only rows whose a_sube_id is NULL are returned. For example,
        ' choosing branch 3 gives a_sube_id IN (3) OR a_sube_id IS NULL.
        If Me.CbM_Sube.X_Secilenler("ID") <> "" Then
            SQLCOMM = SQLCOMM & " AND (" & KUL.TPER & "stkhmas.a_sube_id IN( " & Me.CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.TPER & "stkhmas.a_sube_id IS NULL )"
        Else
            SQLCOMM = SQLCOMM & " AND (" & KUL.TPER & "stkhmas.a_sube_id IS NULL)"
        End If

        ' The names from CbMs1 go into IN() with no quoting added here, so they must already be
        ' SQL literals.
        If Me.CbMs1.X_Secilenler("AD") <> "" Then
            SQLCOMM = SQLCOMM & " AND (" & KUL.TFRM & "stok.a_reftip IN(" & Me.CbMs1.X_Secilenler("AD") & "))"
        End If

        SQLCOMM = SQLCOMM & " " & DEPO
        SQLCOMM = SQLCOMM & " " & PER_ID
        ' BELGE starts with " AND (" and each GRP clause starts with " AND (", so this joined
        ' string is a chain of ANDs. The trailing empty string adds nothing.
        SQLCOMM = SQLCOMM & " " & BELGE & GRP1 & GRP2 & GRP3 & GRP4 & GRP5 & GRP6 & ""

        ' A Tag that is empty or not numeric gives Val = 0, which skips the stock filter. This
        ' filter is applied only to the first query.
        If Val(Me.STOK.T_Kod.Tag) <> 0 Then
            SQLCOMM = SQLCOMM & " AND " & KUL.TFRM & "stok.a_id=" & Val(Me.STOK.T_Kod.Tag)
        End If

        ' Rows are sorted by personnel code so that each person's lines stay together. Rows with
        ' no matching personnel have a NULL code and sort first in SQL Server.
        SQLCOMM = SQLCOMM & " ORDER BY dbo." & KUL.TFRM & "personel.a_kod"

        VERI = SQL_TABLO(SQLCOMM, "VERI", True, True, True)

        ' The second query repeats the first but ignores the CbM_Belge selection and the STOK
        ' filter. It keeps the depot, personnel, reftip, branch and group filters.
        SQLCOMM = ""
        SQLCOMM = SQLCOMM & "SELECT TOP 100 PERCENT " & KUL.TPER & "stkhdet.a_fattur as a_tur, " & KUL.TPER & "stkhmas.a_tarih, " & KUL.TPER & "stkhdet.a_ambar_id, " & KUL.TPER & "stkhdet.a_perid, "
        SQLCOMM = SQLCOMM & " " & KUL.TFRM & "stok.a_kod AS Stok_Kodu, " & KUL.TFRM & "stok.a_adi AS Stok_Adi, " & KUL.TPER & "stkhdet.a_mik, " & KUL.TPER & "stkhdet.a_brmfiy, "
        SQLCOMM = SQLCOMM & " " & KUL.TPER & "stkhdet.a_kdv, " & KUL.TPER & "stkhdet.a_kdvtut, " & KUL.TPER & "stkhdet.a_isk, " & KUL.TPER & "stkhdet.a_isktut, " & KUL.TPER & "stkhdet.a_tutar, "
        SQLCOMM = SQLCOMM & " " & KUL.TFRM & "personel.a_kod AS Per_Kod, " & KUL.TFRM & "personel.a_adi AS Per_Adi, " & KUL.TFRM & "cari.a_kod AS Cari_Kod, " & KUL.TFRM & "cari.a_adi AS Cari_Adi, "
        SQLCOMM = SQLCOMM & " N'" & Me.TbTarih1.TextBox1.Text.Replace("'", "''") & "' AS KIS_TAR, "
        SQLCOMM = SQLCOMM & " N'" & Me.TbTarih2.TextBox1.Text.Replace("'", "''") & "' AS KSS_TAR, "
        SQLCOMM = SQLCOMM & " N'" & TIRNAK_TEM(Me.CbM_Depo.X_Secilenler("AD")).Replace(",", "-") & "' AS KDepo_Adi ,"
        SQLCOMM = SQLCOMM & " " & KUL.TPER & "maxid.a_deger"
        SQLCOMM = SQLCOMM & " FROM " & KUL.TPER & "stkhdet INNER JOIN"
        SQLCOMM = SQLCOMM & " " & KUL.TPER & "stkhmas ON " & KUL.TPER & "stkhdet.a_fattur = " & KUL.TPER & "stkhmas.a_tur AND "
        SQLCOMM = SQLCOMM & " " & KUL.TPER & "stkhdet.a_fatid = " & KUL.TPER & "stkhmas.a_id LEFT OUTER JOIN"
        SQLCOMM = SQLCOMM & " " & KUL.TFRM & "stok ON " & KUL.TPER & "stkhdet.a_stok_id = " & KUL.TFRM & "stok.a_id LEFT OUTER JOIN"
        SQLCOMM = SQLCOMM & " " & KUL.TFRM & "cari ON " & KUL.TPER & "stkhdet.a_cari_id = " & KUL.TFRM & "cari.a_id LEFT OUTER JOIN"
        SQLCOMM = SQLCOMM & " " & KUL.TFRM & "personel ON " & KUL.TPER & "stkhdet.a_perid = " & KUL.TFRM & "personel.a_id INNER JOIN "
        SQLCOMM = SQLCOMM & " " & KUL.TPER & "maxid ON " & KUL.TPER & "stkhmas.a_tur = " & KUL.TPER & "maxid.a_id"
        SQLCOMM = SQLCOMM & " WHERE "
        SQLCOMM = SQLCOMM & " (" & KUL.TPER & "stkhmas.a_tarih BETWEEN N'" & TTAR.TR2UK(Me.TbTarih1.TextBox1.Text).Replace("'", "''") & "' AND N'" & TTAR.TR2UK(Me.TbTarih2.TextBox1.Text).Replace("'", "''") & "')"

        If Me.CbM_Sube.X_Secilenler("ID") <> "" Then
            SQLCOMM = SQLCOMM & " AND (" & KUL.TPER & "stkhmas.a_sube_id IN( " & Me.CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.TPER & "stkhmas.a_sube_id IS NULL )"
        Else
            SQLCOMM = SQLCOMM & " AND (" & KUL.TPER & "stkhmas.a_sube_id IS NULL)"
        End If

        If Me.CbMs1.X_Secilenler("AD") <> "" Then
            SQLCOMM = SQLCOMM & " AND (" & KUL.TFRM & "stok.a_reftip IN(" & Me.CbMs1.X_Secilenler("AD") & "))"
        End If


        ' This is the only document filter in the second query, so VERI1 always contains only
        ' these three type codes.
        SQLCOMM = SQLCOMM & " AND (dbo." & KUL.TPER & "stkhdet.a_fattur IN ( 12,13,88))"


        SQLCOMM = SQLCOMM & " " & DEPO
        SQLCOMM = SQLCOMM & " " & PER_ID

        SQLCOMM = SQLCOMM & " " & GRP1 & GRP2 & GRP3 & GRP4 & GRP5 & GRP6 & ""
        SQLCOMM = SQLCOMM & " ORDER BY dbo." & KUL.TFRM & "personel.a_kod"

        ' The same table name "VERI" is passed to SQL_TABLO for both calls; the two results are
        ' kept apart only by the variables VERI and VERI1.
        VERI1 = SQL_TABLO(SQLCOMM, "VERI", True, True, True)

        Dim GOSTER As New FR_Goster
        ' "DATA1" is the mode used here together with R_VERI1, the second data table. The other
        ' routines set "DATA" and pass only R_VERI.
        GOSTER.R_TUR = "DATA1"
        GOSTER.R_DOSYA = "r_satperdet.frx"
        GOSTER.R_VERI = VERI
        GOSTER.R_VERI1 = VERI1
        GOSTER.R_SQL = ""

        GOSTER.MdiParent = F_ANA
        GOSTER.Show()
        FARE(Me, 0)
        TbTarih1.Focus()
    End Sub

    ''' <summary>
    ''' Builds the per-personnel sales list with header document number and note, sent to
    ''' r_satperdetfat.frx. It uses only the document, personnel, depot, branch and date filters,
    ''' with no group or stock filters.
    ''' </summary>
    Sub persatdetfat()
        Dim VERI As New DataTable
        Dim SQLCOMM As String
        Dim BELGE As String

        Dim DEPO As String
        Dim BEL_ID As String = Me.CbM_Belge.X_Secilenler("ID")
        If BEL_ID = "" Then
            BELGE = " AND ("
            ' Unlike persatdet, the default document list here is only what SatisFatGetir returns,
            ' with no extra codes.
            BELGE = BELGE & "dbo." & KUL.TPER & "stkhdet.a_fattur IN( " & SatisFatGetir() & "))"
        Else
            BELGE = " AND (dbo." & KUL.TPER & "stkhdet.a_fattur IN( " & BEL_ID & "))"
        End If

        Dim PER_ID As String = Me.CbMs_Personel.X_Secilenler("ID")
        If PER_ID <> "" Then
            PER_ID = " AND (" & KUL.TPER & "stkhdet.a_perid IN(" & PER_ID & "))"
        End If


        DEPO = ""
        If Me.CbM_Depo.X_Secilenler("ID") <> "" Then
            DEPO = "AND (" & KUL.TPER & "stkhdet.a_ambar_id IN( " & Me.CbM_Depo.X_Secilenler("ID") & "))"
        Else
            DEPO = ""
        End If

        '=================================================================================
        '=================================================================================
        SQLCOMM = ""
        ' The selected date is the line date (stkhdet.a_tarih), but the WHERE clause filters on
        ' the header date (stkhmas.a_tarih).
        SQLCOMM = SQLCOMM & "SELECT TOP 100 PERCENT dbo." & KUL.TPER & "stkhdet.a_fattur As a_tur, dbo." & KUL.TPER & "stkhdet.a_tarih, dbo." & KUL.TPER & "stkhdet.a_ambar_id, "
        SQLCOMM = SQLCOMM & " dbo." & KUL.TPER & "stkhdet.a_perid, dbo." & KUL.TFRM & "stok.a_kod AS Stok_Kodu, dbo." & KUL.TFRM & "stok.a_adi AS Stok_Adi, dbo." & KUL.TPER & "stkhdet.a_mik, "
        SQLCOMM = SQLCOMM & " dbo." & KUL.TPER & "stkhdet.a_brmfiy, dbo." & KUL.TPER & "stkhdet.a_kdv, dbo." & KUL.TPER & "stkhdet.a_kdvtut, dbo." & KUL.TPER & "stkhdet.a_isk, "
        SQLCOMM = SQLCOMM & " dbo." & KUL.TPER & "stkhdet.a_isktut, dbo." & KUL.TPER & "stkhdet.a_tutar, dbo." & KUL.TFRM & "personel.a_kod AS Per_Kod, dbo." & KUL.TFRM & "personel.a_adi AS Per_Adi, "
        SQLCOMM = SQLCOMM & " dbo." & KUL.TFRM & "cari.a_kod AS Cari_Kod, dbo." & KUL.TFRM & "cari.a_adi AS Cari_Adi,"
        SQLCOMM = SQLCOMM & " N'" & Me.TbTarih1.TextBox1.Text.Replace("'", "''") & "' AS KIS_TAR,"
        SQLCOMM = SQLCOMM & " N'" & Me.TbTarih2.TextBox1.Text.Replace("'", "''") & "' AS KSS_TAR,"
        SQLCOMM = SQLCOMM & " N'" & TIRNAK_TEM(Me.CbM_Depo.X_Secilenler("AD")).Replace(",", "-") & "' AS KDepo_Adi, "
        SQLCOMM = SQLCOMM & " dbo." & KUL.TPER & "stkhmas.a_bno, dbo." & KUL.TPER & "stkhmas.a_ack"
        SQLCOMM = SQLCOMM & " FROM dbo." & KUL.TPER & "stkhdet INNER JOIN"
        ' This join also matches a_gc between detail and header, which adds a condition the
        ' persatdet joins do not have. There is no maxid join here, so no row is dropped for a
        ' missing type entry.
        SQLCOMM = SQLCOMM & " dbo." & KUL.TPER & "stkhmas ON dbo." & KUL.TPER & "stkhdet.a_gc = dbo." & KUL.TPER & "stkhmas.a_gc AND "
        SQLCOMM = SQLCOMM & " dbo." & KUL.TPER & "stkhdet.a_fattur = dbo." & KUL.TPER & "stkhmas.a_tur AND dbo." & KUL.TPER & "stkhdet.a_fatid = dbo." & KUL.TPER & "stkhmas.a_id LEFT OUTER JOIN"
        SQLCOMM = SQLCOMM & " dbo." & KUL.TFRM & "stok ON dbo." & KUL.TPER & "stkhdet.a_stok_id = dbo." & KUL.TFRM & "stok.a_id LEFT OUTER JOIN"
        SQLCOMM = SQLCOMM & " dbo." & KUL.TFRM & "cari ON dbo." & KUL.TPER & "stkhdet.a_cari_id = dbo." & KUL.TFRM & "cari.a_id LEFT OUTER JOIN"
        SQLCOMM = SQLCOMM & " dbo." & KUL.TFRM & "personel ON dbo." & KUL.TPER & "stkhdet.a_perid = dbo." & KUL.TFRM & "personel.a_id"
        SQLCOMM = SQLCOMM & " WHERE "
        SQLCOMM = SQLCOMM & " (" & KUL.TPER & "stkhmas.a_tarih BETWEEN N'" & TTAR.TR2UK(Me.TbTarih1.TextBox1.Text).Replace("'", "''") & "' AND N'" & TTAR.TR2UK(Me.TbTarih2.TextBox1.Text).Replace("'", "''") & "')"
        If Me.CbM_Sube.X_Secilenler("ID") <> "" Then
            SQLCOMM = SQLCOMM & " AND (" & KUL.TPER & "stkhmas.a_sube_id IN( " & Me.CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.TPER & "stkhmas.a_sube_id IS NULL )"
        Else
            SQLCOMM = SQLCOMM & " AND (" & KUL.TPER & "stkhmas.a_sube_id IS NULL)"
        End If

        SQLCOMM = SQLCOMM & " " & DEPO
        SQLCOMM = SQLCOMM & " " & PER_ID
        ' DEPO, PER_ID and BELGE are each either empty or begin with AND, so any subset can follow
        ' the branch clause.
        SQLCOMM = SQLCOMM & " " & BELGE

        SQLCOMM = SQLCOMM & " ORDER BY dbo." & KUL.TFRM & "personel.a_kod"

        VERI = SQL_TABLO(SQLCOMM, "VERI", True, True, True)


        Dim GOSTER As New FR_Goster
        GOSTER.R_TUR = "DATA"
        GOSTER.R_DOSYA = "r_satperdetfat.frx"
        GOSTER.R_VERI = VERI
        GOSTER.R_SQL = ""

        GOSTER.MdiParent = F_ANA
        GOSTER.Show()
        FARE(Me, 0)
        TbTarih1.Focus()
    End Sub

    ''' <summary>
    ''' Returns the sum of line amounts per personnel, day, account and type for the fixed type
    ''' codes 10, 11, 40 and 41, sent to r_satodetur.frx. Only the branch and date range from the
    ''' form affect the result.
    ''' </summary>
    Sub odesatis()
        Dim VERI As New DataTable
        Dim SQLCOMM As String = ""

        SQLCOMM = ""
        SQLCOMM = ""
        SQLCOMM = SQLCOMM & "SELECT TOP 100 PERCENT " & KUL.TPER & "maxid.a_adi AS Islem, " & KUL.TFRM & "personel.a_kod AS Per_Kod, " & KUL.TFRM & "personel.a_adi AS Per_Ad, " & KUL.TPER & "stkhdet.a_perid, "
        ' Because stock is not in GROUP BY, MIN picks one stock code and one name per group, each
        ' the smallest value by itself. The two can come from different lines.
        SQLCOMM = SQLCOMM & " " & KUL.TPER & "stkhdet.a_tarih, SUM(" & KUL.TPER & "stkhdet.a_tutar) AS Toplam, " & KUL.TFRM & "cari.a_kod, " & KUL.TFRM & "cari.a_adi, MIN(" & KUL.TFRM & "stok.a_kod) AS Stok_Kod, MIN(" & KUL.TFRM & "stok.a_adi) AS Stok_Ad ,"
        SQLCOMM = SQLCOMM & " " & KUL.TPER & "maxid.a_adi As Tur_Adi"
        SQLCOMM = SQLCOMM & " FROM " & KUL.TPER & "stkhdet INNER JOIN"
        ' This routine links detail to header through stkhdet.a_tur and a_id, not through a_fattur
        ' and a_fatid as the other two routines do.
        SQLCOMM = SQLCOMM & " " & KUL.TPER & "stkhmas ON " & KUL.TPER & "stkhdet.a_tur = " & KUL.TPER & "stkhmas.a_tur AND " & KUL.TPER & "stkhdet.a_id = " & KUL.TPER & "stkhmas.a_id INNER JOIN"
        ' cari and stok are INNER joins here, so lines without a matching account or stock row are
        ' left out of the totals. Personnel stays an outer join, so lines with no person are still
        ' totalled.
        SQLCOMM = SQLCOMM & " " & KUL.TFRM & "cari ON " & KUL.TPER & "stkhmas.a_cari_id = " & KUL.TFRM & "cari.a_id INNER JOIN"
        SQLCOMM = SQLCOMM & " " & KUL.TFRM & "stok ON " & KUL.TPER & "stkhdet.a_stok_id = " & KUL.TFRM & "stok.a_id INNER JOIN"
        SQLCOMM = SQLCOMM & " " & KUL.TPER & "maxid ON " & KUL.TPER & "stkhdet.a_tur = " & KUL.TPER & "maxid.a_id LEFT OUTER JOIN"
        SQLCOMM = SQLCOMM & " " & KUL.TFRM & "personel ON " & KUL.TPER & "stkhdet.a_perid = " & KUL.TFRM & "personel.a_id"
        SQLCOMM = SQLCOMM & " WHERE (" & KUL.TPER & "stkhdet.a_tur = 10 OR"
        SQLCOMM = SQLCOMM & " " & KUL.TPER & "stkhdet.a_tur = 11 OR"
        SQLCOMM = SQLCOMM & " " & KUL.TPER & "stkhdet.a_tur = 40 OR"
        SQLCOMM = SQLCOMM & " " & KUL.TPER & "stkhdet.a_tur = 41) "

        ' The branch test here reads stkhdet.a_sube_id. It follows the same rule as the other
        ' routines: selected branches plus NULL, or only NULL when none are selected.
        If Me.CbM_Sube.X_Secilenler("ID") <> "" Then
            SQLCOMM = SQLCOMM & " AND (" & KUL.TPER & "stkhdet.a_sube_id IN( " & Me.CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.TPER & "stkhdet.a_sube_id IS NULL )"
        Else
            SQLCOMM = SQLCOMM & " AND (" & KUL.TPER & "stkhdet.a_sube_id IS NULL)"
        End If

        ' maxid.a_adi is grouped once but returned twice, as Islem and Tur_Adi. Two types with the
        ' same name on the same day and for the same person would therefore be added together.
        SQLCOMM = SQLCOMM & " GROUP BY " & KUL.TPER & "stkhdet.a_perid, " & KUL.TPER & "stkhdet.a_tarih, " & KUL.TFRM & "cari.a_kod, " & KUL.TFRM & "cari.a_adi, " & KUL.TFRM & "personel.a_kod, " & KUL.TFRM & "personel.a_adi, " & KUL.TPER & "maxid.a_adi"
        ' The date range sits in HAVING, which works because a_tarih is a grouping column. It
        ' keeps the same groups a WHERE clause would, but only after the sums are built.
        SQLCOMM = SQLCOMM & " HAVING (" & KUL.TPER & "stkhdet.a_tarih BETWEEN N'" & TTAR.TR2UK(Me.TbTarih1.TextBox1.Text).Replace("'", "''") & "' AND N'" & TTAR.TR2UK(Me.TbTarih2.TextBox1.Text).Replace("'", "''") & "')"
        SQLCOMM = SQLCOMM & " ORDER BY " & KUL.TPER & "stkhdet.a_perid"
        VERI = SQL_TABLO(SQLCOMM, "VERI", True, True, True)

        Dim GOSTER As New FR_Goster
        GOSTER.R_TUR = "DATA"
        GOSTER.R_DOSYA = "r_satodetur.frx"
        GOSTER.R_VERI = VERI

        GOSTER.R_SQL = ""

        GOSTER.MdiParent = F_ANA
        GOSTER.Show()
        FARE(Me, 0)
        TbTarih1.Focus()
    End Sub
End Class
