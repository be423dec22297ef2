' Builds two sales reports by assembling SQL text from the form's filter controls, running it
' through SQL_TABLO and handing the resulting DataTable to a new FR_Goster window opened under
' genel.F_ANA. Satis_Iskonto lists individual stkhdet lines whose a_isktut is non-zero, with
' customer, creating user and a_isk to a_isk5 columns. topl_detsat instead sums quantity, VAT,
' a_isktut and a_tutar per stock and unit price. Both share the same pattern of optional " AND
' (...)" fragments that are empty strings when a filter is unset, so they can be appended
' unconditionally. Both also add constant label columns so the report template can print the
' chosen filters.
Imports eyaz.eyazdll4
Imports System.Windows
Imports System.Data.SqlClient
Partial Public Class rapor_satis
    Inherits System.Windows.Forms.Form

#Region "SATIŞ"
    ''' <summary>
    ''' Runs one detail query. The template r_satiskonto.frx receives its rows twice, as R_VERI and
    ''' R_VERI1.
    ''' </summary>
    Sub Satis_Iskonto()
        Dim dt1 As New DataTable
        Dim dt2 As New DataTable
        Dim yazi As String
        Dim belge As String
        Dim edep As String
        Dim e_par As String
        Dim eg1, eg2, eg3, eg4, egk, egp As String
        Dim siralama As String = ""
        ' A group box left at XL_Tumu adds no condition. Otherwise its trimmed text is matched
        ' exactly, with single quotes doubled so the value stays inside the N'' literal, e.g.
        ' O'Neil becomes N'O''Neil'.
        If SGruplar1.G1.Text = XL_Tumu Then eg1 = "" Else eg1 = " AND (" & KUL.tfrm & "stok.a_grup1 =N'" & Trim(SGruplar1.G1.Text).Replace("'", "''") & "')"
        If SGruplar1.G2.Text = XL_Tumu Then eg2 = "" Else eg2 = " AND (" & KUL.tfrm & "stok.a_grup2 =N'" & Trim(SGruplar1.G2.Text).Replace("'", "''") & "')"
        If SGruplar1.G3.Text = XL_Tumu Then eg3 = "" Else eg3 = " AND (" & KUL.tfrm & "stok.a_grup3 =N'" & Trim(SGruplar1.G3.Text).Replace("'", "''") & "')"
        If SGruplar1.G4.Text = XL_Tumu Then eg4 = "" Else eg4 = " AND (" & KUL.tfrm & "stok.a_grup4 =N'" & Trim(SGruplar1.G4.Text).Replace("'", "''") & "')"
        ' TextBox8 and TextBox9 filter a_grup5 and a_grup6 only when non-empty, and unlike the
        ' combo groups their text is not trimmed.
        If TextBox8.Text <> "" Then egk = " AND (" & KUL.tfrm & "stok.a_grup5 =N'" & TextBox8.Text.Replace("'", "''") & "')" Else egk = ""
        If TextBox9.Text <> "" Then egp = " AND (" & KUL.tfrm & "stok.a_grup6 =N'" & TextBox9.Text.Replace("'", "''") & "')" Else egp = ""
        ' The selected IDs are pasted unquoted into IN(...), e.g. "1,4" gives a_fattur IN( 1,4).
        ' With nothing selected, the list returned by SatisFatGetir() is used instead, so the
        ' a_fattur filter is always present.
        belge = CbM_Belge.X_Secilenler("ID")
        'Belge Seçilmediğinde SATIŞ faturalarını BUL 
        If belge = "" Then e_par = " AND (" : e_par &= "dbo." & KUL.tper & "stkhdet.a_fattur IN(" & SatisFatGetir() & "))" Else e_par = " AND (dbo." & KUL.tper & "stkhdet.a_fattur IN( " & belge & "))"
        edep = ""
        ' This method filters the warehouse on the detail line's a_ambar_id, whereas topl_detsat
        ' filters on the header's stkhmas.a_ambar_id.
        If CbM_Depo.X_Secilenler("ID") <> "" Then edep = "AND (" & KUL.tper & "stkhdet.a_ambar_id IN( " & CbM_Depo.X_Secilenler("ID") & "))" Else edep = ""


        'SIRALAMA
        Select Case ComboBox2.Text
            ' The Case values are looked up through Sozlukde_Bul for L_LISAN at run time, so the
            ' combo text matches in whichever language is active.
            Case Sozlukde_Bul("Stok Koduna Göre", L_LISAN) : siralama = " ORDER BY " & KUL.tfrm & "stok.a_kod"
            Case Sozlukde_Bul("Stok Adına Göre", L_LISAN) : siralama = " ORDER BY " & KUL.tfrm & "stok.a_adi"
            Case Else : siralama = ""
        End Select


        ' FARE is called with 1 before the query is built and with 0 after the report window is
        ' shown.
        FARE(Me, 1)
        yazi = ""
        ' Selects one row per detail line: date, stock, quantity, unit price, a_isktut, a_tutar,
        ' customer code and name (aliased ckod and cadi) and the a_isk to a_isk5 values.
        yazi = yazi & "SELECT " & KUL.tper & "stkhdet.a_tarih, " & KUL.tfrm & "stok.a_kod, " & KUL.tfrm & "stok.a_adi, " & KUL.tper & "stkhdet.a_mik, " & KUL.tper & "stkhdet.a_brmfiy, "
        yazi = yazi + " " & KUL.tper & "stkhdet.a_isktut, " & KUL.tper & "stkhdet.a_tutar, " & KUL.tfrm & "stok.a_grup1, " & KUL.tfrm & "cari.a_kod AS ckod, " & KUL.tfrm & "cari.a_adi AS cadi, "
        yazi = yazi + " " & KUL.tper & "stkhdet.a_isk, "
        yazi = yazi + " " & KUL.tper & "stkhdet.a_isk1, "
        yazi = yazi + " " & KUL.tper & "stkhdet.a_isk2, "
        yazi = yazi + " " & KUL.tper & "stkhdet.a_isk3, "
        yazi = yazi + " " & KUL.tper & "stkhdet.a_isk4, "
        yazi = yazi + " " & KUL.tper & "stkhdet.a_isk5, "
        ' These constant columns repeat on every row, carrying the company name, selected document
        ' names, sort choice, warehouse names, first group and date texts into the report header.
        yazi = yazi + " N'" & KUL.FIRAD.Replace("'", "''") & "' AS KFirma, "
        yazi = yazi + " " & CbM_Belge.X_Secilenler("ADI") & " AS KBelge_Tur, "
        yazi = yazi + " N'" & ComboBox2.Text.Replace("'", "''") & "' AS KSira, "
        ' Warehouse names go through TIRNAK_TEM and then have commas replaced by hyphens, e.g.
        ' "Merkez,Depo2" becomes "Merkez-Depo2".
        yazi = yazi + " N'" & TIRNAK_TEM(CbM_Depo.X_Secilenler("AD")).Replace(",", "-") & "' AS KDepo_Adi, "
        yazi = yazi + " N'" & SGruplar1.G1.Text.Replace("'", "''") & "' AS KGrup_Adi, "
        yazi = yazi + " N'" & TbTarih1.TextBox1.Text.Replace("'", "''") & "' AS KIS_TAR, "
        yazi = yazi + " N'" & TbTarih2.TextBox1.Text.Replace("'", "''") & "' AS KSS_TAR, "
        yazi = yazi + " " & KUL.tper & "stkhmas.a_cuser, "
        yazi = yazi + " " & KUL.tper & "stkhmas.a_cdate, "
        yazi = yazi + " " & KUL.tper & "stkhmas.a_ctime, "
        yazi += " tbl_user.a_kod AS k_kod, "
        yazi += " tbl_user.a_adi AS k_adi, "
        yazi = yazi + " " & KUL.tfrm & "yazar.a_adi AS Yazar_Adi, "
        yazi = yazi + " " & KUL.tfrm & "yayinevi.a_adi AS Yayinci_Adi "
        ' The inner joins drop any detail line lacking a matching stok, cari, stkhmas or tbl_user
        ' row. The header is matched on a_tur and a_id.
        yazi = yazi + " FROM " & KUL.tper & "stkhdet INNER JOIN"
        yazi = yazi + " " & KUL.tfrm & "stok ON " & KUL.tper & "stkhdet.a_stok_id = " & KUL.tfrm & "stok.a_id INNER JOIN"
        yazi = yazi + " " & KUL.tfrm & "cari ON " & KUL.tper & "stkhdet.a_cari_id = " & KUL.tfrm & "cari.a_id INNER JOIN"
        yazi = yazi + " " & KUL.tper & "stkhmas ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "stkhmas.a_tur AND " & KUL.tper & "stkhdet.a_id = " & KUL.tper & "stkhmas.a_id INNER JOIN"
        yazi = yazi + " tbl_user ON " & KUL.tper & "stkhmas.a_cuser = tbl_user.a_id"
        ' The outer joins keep stock with no publisher or author, and Yayinci_Adi or Yazar_Adi is
        ' then NULL.
        yazi = yazi + " LEFT OUTER JOIN " & KUL.tfrm & "yayinevi ON " & KUL.tfrm & "stok.a_yayinevi = " & KUL.tfrm & "yayinevi.a_id "
        yazi = yazi + " LEFT OUTER JOIN " & KUL.tfrm & "yazar ON " & KUL.tfrm & "stok.a_yazar = " & KUL.tfrm & "yazar.a_id"
        ' Both date texts are converted with TTAR.TR2UK before the BETWEEN, while the KIS_TAR and
        ' KSS_TAR labels keep the text as typed.
        yazi = yazi + " WHERE (" & KUL.tper & "stkhdet.a_tarih BETWEEN N'" & CStr(TTAR.TR2UK(TbTarih1.TextBox1.Text)).Replace("'", "''") & "' AND N'" & CStr(TTAR.TR2UK(TbTarih2.TextBox1.Text)).Replace("'", "''") & "') "
        ' Only lines with a non-zero a_isktut are reported. Zero rows are excluded here, while
        ' NULL rows fail the comparison and are excluded too.
        yazi = yazi + " AND (" & KUL.tper & "stkhdet.a_isktut <> 0)"
        ' Selected branches, e.g. "3,5", give a_sube_id IN( 3,5) OR a_sube_id IS NULL. With none
        ' selected, only lines with a NULL a_sube_id remain.
        If CbM_Sube.X_Secilenler("ID") <> "" Then yazi = yazi + " AND (" & KUL.tper & "stkhdet.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhdet.a_sube_id IS NULL )" Else yazi = yazi + " AND (" & KUL.tper & "stkhdet.a_sube_id IS NULL)"
        ' The CbMs1 "AD" selection is inserted as-is into the IN list for a_reftip.
        If CbMs1.X_Secilenler("AD") <> "" Then yazi = yazi + " AND (" & KUL.tfrm & "stok.a_reftip IN(" & CbMs1.X_Secilenler("AD") & "))"
        yazi = yazi + " " & e_par
        yazi = yazi + " " & edep
        yazi = yazi + " " & eg1
        yazi = yazi + " " & eg2
        yazi = yazi + " " & eg3
        yazi = yazi + " " & eg4
        yazi = yazi + " " & egk
        yazi = yazi + " " & egp
        ' Rows are ordered by date, then header creation time, then stock code. The siralama
        ' chosen above is not appended here.
        yazi = yazi + " ORDER BY " & KUL.tper & "stkhdet.a_tarih, " & KUL.tper & "stkhmas.a_ctime, " & KUL.tfrm & "stok.a_kod"
        ' The same SQL text runs twice, giving two separate DataTables for the template's two data
        ' sources.
        dt1 = SQL_TABLO(yazi, "VERI", True, True, True)
        dt2 = SQL_TABLO(yazi, "VERI", True, True, True)

        Dim iRaporGoster As New FR_Goster

        ' "DATA1" is the R_TUR value used when both R_VERI and R_VERI1 are supplied. R_SQL is left
        ' empty because the data is already loaded.
        iRaporGoster.R_TUR = "DATA1"
        iRaporGoster.R_DOSYA = "r_satiskonto.frx"
        iRaporGoster.R_VERI = dt1
        iRaporGoster.R_VERI1 = dt2
        iRaporGoster.R_SQL = ""
        ' Setting MdiParent opens the report as a child window of genel.F_ANA rather than as a
        ' separate top-level form.
        iRaporGoster.MdiParent = genel.F_ANA
        iRaporGoster.Show()
        FARE(Me, 0)
        FARE(Me, 0)
        TbTarih1.Focus()
    End Sub
    ''' <summary>
    ''' Runs one grouped query and opens r_satisdet.frx with a single data source. Extra filters on
    ''' customer, author and publisher come from the Tag of their lookup controls.
    ''' </summary>
    Sub topl_detsat()
        Dim dt1 As New DataTable
        Dim yazi As String
        Dim belge As String
        Dim edep As String
        Dim e_par As String
        Dim siralama As String = ""
        Dim carisql As String
        Dim grup1 As String = ""
        Dim grup2 As String = ""
        Dim grup3 As String = ""
        Dim grup4 As String = ""
        Dim eg5 As String = ""
        Dim eg6 As String = ""
        Dim eser_sahibi As String
        Dim yayinlayan As String
        carisql = ""
        ' Val of the Tag decides the filter, so an empty or non-numeric Tag gives 0 and no
        ' customer condition. A Tag of "12" gives a_cari_id = 12.
        If Val(Me.CARI.T_Kod.Tag) <> 0 Then carisql = "AND (" & KUL.tper & "stkhdet.a_cari_id = " & Val(Me.CARI.T_Kod.Tag) & ")" Else carisql = ""
        eser_sahibi = ""
        ' Author and publisher work the same way, comparing stok.a_yazar or stok.a_yayinevi with
        ' the numeric Tag whenever it is non-zero.
        If Val(Me.YAZAR.T_Kod.Tag) <> 0 Then eser_sahibi = " AND (" & KUL.tfrm & "stok.a_yazar = " & Val(Me.YAZAR.T_Kod.Tag) & ") " Else eser_sahibi = ""
        yayinlayan = ""
        If Val(YAYINCI.T_Kod.Tag) <> 0 Then yayinlayan = " AND (" & KUL.tfrm & "stok.a_yayinevi = " & Val(YAYINCI.T_Kod.Tag) & ") " Else yayinlayan = ""
        If SGruplar1.G1.Text = XL_Tumu Then grup1 = "" Else grup1 = " AND (" & KUL.tfrm & "stok.a_grup1 =N'" & Trim(SGruplar1.G1.Text).Replace("'", "''") & "')"
        If SGruplar1.G2.Text = XL_Tumu Then grup2 = "" Else grup2 = " AND (" & KUL.tfrm & "stok.a_grup2 =N'" & Trim(SGruplar1.G2.Text).Replace("'", "''") & "')"
        If SGruplar1.G3.Text = XL_Tumu Then grup3 = "" Else grup3 = " AND (" & KUL.tfrm & "stok.a_grup3 =N'" & Trim(SGruplar1.G3.Text).Replace("'", "''") & "')"
        If SGruplar1.G4.Text = XL_Tumu Then grup4 = "" Else grup4 = " AND (" & KUL.tfrm & "stok.a_grup4 =N'" & Trim(SGruplar1.G4.Text).Replace("'", "''") & "')"
        If TextBox8.Text <> "" Then eg5 = " AND (" & KUL.tfrm & "stok.a_grup5 =N'" & TextBox8.Text.Replace("'", "''") & "')" Else eg5 = ""
        If TextBox9.Text <> "" Then eg6 = " AND (" & KUL.tfrm & "stok.a_grup6 =N'" & TextBox9.Text.Replace("'", "''") & "')" Else eg6 = ""
        belge = CbM_Belge.X_Secilenler("ID")
        ' This mirrors the document-type rule in Satis_Iskonto: the selected IDs, or else the
        ' SatisFatGetir() list.
        If belge = "" Then e_par = " AND (" : e_par &= "dbo." & KUL.tper & "stkhdet.a_fattur IN(" & SatisFatGetir() & "))" Else e_par = " AND (dbo." & KUL.tper & "stkhdet.a_fattur IN ( " & belge & "))"
        edep = ""
        If CbM_Depo.X_Secilenler("ID") <> "" Then edep = "AND (" & KUL.tper & "stkhmas.a_ambar_id IN( " & CbM_Depo.X_Secilenler("ID") & "))" Else edep = ""
        'SIRALAMA
        Select Case ComboBox2.Text
            Case Sozlukde_Bul("Stok Koduna Göre", L_LISAN) : siralama = " ORDER BY " & KUL.tfrm & "stok.a_kod"
            Case Sozlukde_Bul("Stok Adına Göre", L_LISAN) : siralama = " ORDER BY " & KUL.tfrm & "stok.a_adi"
            ' a_barkod is not in the GROUP BY, so it can only be sorted through an aggregate, and
            ' MAX supplies one value per group.
            Case Sozlukde_Bul("Stok Barkoduna Göre", L_LISAN) : siralama = " ORDER BY MAX(" & KUL.tfrm & "stok.a_barkod)"
            Case Sozlukde_Bul("Eser Sahibi", L_LISAN) : siralama = " ORDER BY " & KUL.tfrm & "yazar.a_adi"
            Case Sozlukde_Bul("Yayınlayan", L_LISAN) : siralama = " ORDER BY " & KUL.tfrm & "yayinevi.a_adi"
            ' "Saat" and any unmatched text leave siralama empty, so no ORDER BY is added and row
            ' order is left to the server.
            Case Sozlukde_Bul("Saat", L_LISAN) : siralama = ""
            Case Else : siralama = ""
        End Select
        FARE(Me, 1)
        yazi = ""
        ' The selected columns are either aggregated or listed in the GROUP BY below, apart from
        ' the constant label literals.
        yazi = yazi & "SELECT TOP 100000000 dbo." & KUL.tfrm & "stok.a_kod, dbo." & KUL.tfrm & "stok.a_adi, dbo." & KUL.tfrm & "stok.a_birim, "
        yazi = yazi & " dbo." & KUL.tper & "stkhdet.a_brmfiy, dbo." & KUL.tfrm & "yazar.a_kod AS a_yazkod, dbo." & KUL.tfrm & "yazar.a_adi AS a_yazadi, "
        yazi = yazi + " dbo." & KUL.tfrm & "yayinevi.a_kod AS a_yaykod, dbo." & KUL.tfrm & "yayinevi.a_adi AS a_yayadi, dbo." & KUL.tfrm & "stok.a_grup1, SUM(dbo." & KUL.tper & "stkhdet.a_mik) "
        ' VAT is rounded per line before summing. Lines of 0.333 and 0.333 add up to 0.66, where
        ' rounding the total would give 0.67.
        yazi = yazi + " AS a_mik, SUM(ROUND(dbo." & KUL.tper & "stkhdet.a_kdvtut, 2)) AS a_kdv, SUM(dbo." & KUL.tper & "stkhdet.a_isktut) AS a_isktut, "
        yazi = yazi + " SUM(dbo." & KUL.tper & "stkhdet.a_tutar) AS a_tutar, "
        yazi = yazi + " N'" & KUL.FIRAD.Replace("'", "''") & "' AS KFirma, "
        yazi = yazi + " " & CbM_Belge.X_Secilenler("ADI") & " AS KBelge_Tur, "
        yazi = yazi + " N'" & ComboBox2.Text.Replace("'", "''") & "' AS KSira, "
        yazi = yazi + " N'" & TIRNAK_TEM(CbM_Depo.X_Secilenler("AD")).Replace(",", "-") & "' AS KDepo_Adi, "
        ' KSat_Tur is always an empty string. ComboBox8, TextBox1, TbTarih3 and TbTarih4 appear
        ' only as label columns and do not filter rows.
        yazi = yazi + " N'" & "" & "' AS KSat_Tur, "
        yazi = yazi + " N'" & SGruplar1.G1.Text.Replace("'", "''") & "' AS KGrup_Adi, "
        yazi = yazi + " N'" & ComboBox8.Text.Replace("'", "''") & "' AS KSat_Kosul, "
        yazi = yazi + " N'" & TextBox1.Text.Replace("'", "''") & "' AS KSat_Mik, "
        yazi = yazi + " N'" & TbTarih1.TextBox1.Text.Replace("'", "''") & "' AS KIS_TAR, "
        yazi = yazi + " N'" & TbTarih2.TextBox1.Text.Replace("'", "''") & "' AS KSS_TAR, "
        yazi = yazi + " N'" & TbTarih3.TextBox1.Text.Replace("'", "''") & "' AS KIA_TAR, "
        yazi = yazi + " N'" & TbTarih4.TextBox1.Text.Replace("'", "''") & "' AS KSA_TAR, "
        yazi = yazi + " N'" & YAZAR.T_Kod.Text.Replace("'", "''") & "  " & YAZAR.T_Adi.Text.Replace("'", "''") & "' AS KYazar, "
        yazi = yazi + " N'" & YAYINCI.T_Kod.Text.Replace("'", "''") & "  " & YAYINCI.T_Adi.Text.Replace("'", "''") & "' AS KYayinci, "
        yazi = yazi + " N'" & CARI.T_Kod.Text.Replace("'", "''") & "  " & CARI.T_Adi.Text.Replace("'", "''") & "' AS KCari "
        yazi = yazi + " FROM dbo." & KUL.tper & "stkhmas INNER JOIN"
        ' Here header and detail are also matched on a_gc, besides a_tur and a_id.
        yazi = yazi + " dbo." & KUL.tper & "stkhdet ON dbo." & KUL.tper & "stkhmas.a_gc = dbo." & KUL.tper & "stkhdet.a_gc AND "
        yazi = yazi + " dbo." & KUL.tper & "stkhmas.a_tur = dbo." & KUL.tper & "stkhdet.a_tur AND dbo." & KUL.tper & "stkhmas.a_id = dbo." & KUL.tper & "stkhdet.a_id INNER JOIN"
        yazi = yazi + " dbo." & KUL.tfrm & "stok ON dbo." & KUL.tper & "stkhdet.a_stok_id = dbo." & KUL.tfrm & "stok.a_id LEFT OUTER JOIN"
        yazi = yazi + " dbo." & KUL.tfrm & "yayinevi ON dbo." & KUL.tfrm & "stok.a_yayinevi = dbo." & KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
        yazi = yazi + " dbo." & KUL.tfrm & "yazar ON dbo." & KUL.tfrm & "stok.a_yazar = dbo." & KUL.tfrm & "yazar.a_id"
        yazi = yazi + " WHERE "
        ' The date range is tested on the header's a_tarih, after the same TR2UK conversion.
        yazi = yazi + " (dbo." & KUL.tper & "stkhmas.a_tarih BETWEEN N'" & CStr(TTAR.TR2UK(TbTarih1.TextBox1.Text)).Replace("'", "''") & "' AND N'" & CStr(TTAR.TR2UK(TbTarih2.TextBox1.Text)).Replace("'", "''") & "') "
        If CbM_Sube.X_Secilenler("ID") <> "" Then yazi = yazi + " AND (" & KUL.tper & "stkhmas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhmas.a_sube_id IS NULL )" Else yazi = yazi + " AND (" & KUL.tper & "stkhmas.a_sube_id IS NULL)"
        If CbMs1.X_Secilenler("AD") <> "" Then yazi = yazi + " AND (" & KUL.tfrm & "stok.a_reftip IN(" & CbMs1.X_Secilenler("AD") & "))"
        yazi = yazi + " " & e_par
        yazi = yazi + " " & edep
        yazi = yazi & " " & carisql
        yazi = yazi & " " & yayinlayan
        yazi = yazi & " " & eser_sahibi
        yazi = yazi & " " & grup1
        yazi = yazi & " " & grup2
        yazi = yazi & " " & grup3
        yazi = yazi & " " & grup4
        yazi = yazi & " " & eg5
        yazi = yazi & " " & eg6
        ' Grouping includes a_brmfiy, so one stock sold at two prices gives two rows. For example,
        ' 3 units at 10 and 2 units at 12 produce rows with a_mik 3 and 2.
        yazi = yazi + " GROUP BY dbo." & KUL.tfrm & "stok.a_kod, dbo." & KUL.tfrm & "stok.a_adi, dbo." & KUL.tfrm & "stok.a_birim, dbo." & KUL.tper & "stkhdet.a_brmfiy, "
        yazi = yazi + " dbo." & KUL.tfrm & "yazar.a_kod, dbo." & KUL.tfrm & "yazar.a_adi, dbo." & KUL.tfrm & "yayinevi.a_kod, dbo." & KUL.tfrm & "yayinevi.a_adi, dbo." & KUL.tfrm & "stok.a_grup1"
        ' The ORDER BY chosen from ComboBox2 comes last, after GROUP BY, as SQL requires.
        yazi = yazi & " " & siralama
        dt1 = SQL_TABLO(yazi, "VERI", True, True, True)

        Dim iRaporGoster As New FR_Goster

        ' "DATA" is the R_TUR value used with a single R_VERI table.
        iRaporGoster.R_TUR = "DATA"
        iRaporGoster.R_DOSYA = "r_satisdet.frx"
        iRaporGoster.R_VERI = dt1
        iRaporGoster.R_SQL = ""
        iRaporGoster.MdiParent = genel.F_ANA
        iRaporGoster.Show()
        TbTarih1.Focus()
    End Sub
#End Region

End Class
