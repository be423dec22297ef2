' Builds two sales reports for the form and opens each in an FR_Goster child window of F_ANA. Both
' read the same filter controls (document types, depots, branches, the date pickers, the six stock
' group fields and the CbMs1 selection) and turn them into SQL fragments on tables prefixed with
' KUL.tper or KUL.tfrm. Urun_Satis_Tahsil totals sales per stock item and splits each invoice's
' collections across its lines by payment kind. It does this with nested queries per stock item,
' per sales line and per invoice. satmal returns the individual sales lines with header, author,
' publisher and document type data from one joined query.
Imports eyaz.eyazdll4
Partial Public Class rapor_satis
    Inherits System.Windows.Forms.Form

#Region "Ürün Satışları Tahsilatları"
    ''' <summary>
    ''' Produces one row per matching stock item with sold quantity, sold amount, and the collected
    ''' amount apportioned to that item as cash, points or one of up to five banks. The per-item
    ''' figures live in TYSTUT, whose zero columns come from the SELECT and are then increased in
    ''' place. TAHLAR holds the bank list and is handed to the report alongside it.
    ''' </summary>
    Sub Urun_Satis_Tahsil()

        Dim TYTUT As New DataTable
        Dim TYSTUT As New DataTable
        Dim TAHLAR As New DataTable
        Dim TAH_HAR As New DataTable
        Dim BANK As New DataTable
        Dim TAHMAS As New DataTable
        Dim Sql As String = ""
        Dim ix As Integer = 0
        Dim ixx As Integer = 0
        Dim ixxx As Integer = 0

        Dim TUTAR As Double = 0
        Dim TAHTUT As Double = 0
        Dim YUZDE As Double = 0

        Dim FTRID As String = ""
        Dim Durum As String

        Dim Depo_Str As String = ""
        Dim S_Grup1 As String = ""
        Dim S_Grup2 As String = ""
        Dim S_Grup3 As String = ""
        Dim S_Grup4 As String = ""
        Dim S_Grup5 As String = ""
        Dim S_Grup6 As String = ""

        ' Slots 1 to 5 receive the ids of the first five banks in id order. Slot 0 and the slots
        ' above 5 are never written, and any of slots 1 to 5 left unfilled stays 0 when fewer than
        ' five banks exist.
        Dim Bankalar(10) As Integer

        Depo_Str = ""

        ' X_Secilenler returns the selection as text that is pasted straight into an IN list, so
        ' an empty string means no depot filter at all.
        If (CbM_Depo.X_Secilenler("ID") <> "") Then
            Depo_Str = "  AND (" & KUL.tper & "stkhdet.a_ambar_id IN( " & CbM_Depo.X_Secilenler("ID") & "))"
        Else
            Depo_Str = " "
        End If

        'FATURA SECILIP SEÇİLMEDİĞİ KONTROL EDİLİYOR
        '-----------------------------------------
        Durum = CbM_Belge.X_Secilenler("ID")
        ' With no document type chosen, the filter falls back to the list returned by
        ' SatisFatGetir, so the report is still limited to those a_fattur values rather than every
        ' movement.
        If (Durum = "") Then
            FTRID = " AND (" & KUL.tper & "stkhdet.a_fattur IN( " & SatisFatGetir() & "))"
        Else
            FTRID = " AND (" & KUL.tper & "stkhdet.a_fattur IN ( " & Durum & "))"
        End If


        ' Group 1 to 4 filters are skipped when the combo shows the XL_Tumu caption. Otherwise the
        ' trimmed text has its single quotes doubled and is compared as an N'' Unicode literal.
        If SGruplar1.G1.Text <> XL_Tumu Then
            S_Grup1 = " AND (" & KUL.tfrm & "stok.a_grup1 =N'" & Replace(Trim(SGruplar1.G1.Text), "'", "''") & "')"
        Else
            S_Grup1 = ""
        End If

        '------------------------------------------------------------------------------------
        If SGruplar1.G2.Text <> XL_Tumu Then
            S_Grup2 = " AND (" & KUL.tfrm & "stok.a_grup2 =N'" & Replace(Trim(SGruplar1.G2.Text), "'", "''") & "')"
        Else
            S_Grup2 = ""
        End If

        '------------------------------------------------------------------------------------
        If SGruplar1.G3.Text <> XL_Tumu Then
            S_Grup3 = " AND (" & KUL.tfrm & "stok.a_grup3 =N'" & Replace(Trim(SGruplar1.G3.Text), "'", "''") & "')"
        Else
            S_Grup3 = ""
        End If

        '------------------------------------------------------------------------------------
        If SGruplar1.G4.Text <> XL_Tumu Then
            S_Grup4 = " AND (" & KUL.tfrm & "stok.a_grup4 =N'" & Replace(Trim(SGruplar1.G4.Text), "'", "''") & "')"
        Else
            S_Grup4 = ""
        End If

        '------------------------------------------------------------------------------------

        If (TextBox8.Text <> "") Then
            ' Groups 5 and 6 come from plain text boxes, and any non-empty text becomes a filter.
            ' Unlike groups 1 to 4, the text is not trimmed, so surrounding spaces take part in
            ' the comparison.
            S_Grup5 = " AND (" & KUL.tfrm & "stok.a_grup5 =N'" & Replace(TextBox8.Text, "'", "''") & "')"
        Else
            S_Grup5 = ""
        End If
        If (TextBox9.Text <> "") Then
            S_Grup6 = " AND (" & KUL.tfrm & "stok.a_grup6 =N'" & Replace(TextBox9.Text, "'", "''") & "')"
        Else
            S_Grup6 = ""
        End If

        Sql = "SELECT a_id, a_kod, a_adi"
        Sql = Sql & " FROM " & KUL.tfrm & "banka"
        Sql = Sql & " ORDER BY a_id "
        TAHLAR = SQL_TABLO(Sql, "VERI", True, True, True)
        ' The loop walks every bank row but stores only the first five, matching the five Ban
        ' columns of the report row.
        For ix = 0 To TAHLAR.Rows.Count - 1
            If ix + 1 <= 5 Then
                Bankalar(ix + 1) = NULN(TAHLAR, ix, "a_id")
            End If
        Next

        'STOK SEÇİMİ
        '----------------------------------------
        Sql = ""
        ' The constant columns give each stock row zeroed accumulators that later code adds into.
        ' Ban1_id to Ban5_id start as 1, 2, 3, 0 and 0, and each is replaced by a real bank id
        ' only when a collection for that bank is found.
        Sql = "SELECT " & KUL.tfrm & "stok.a_id, " & KUL.tfrm & "stok.a_kod, " & KUL.tfrm & "stok.a_adi, " & KUL.tfrm & "stok.a_birim, " & KUL.tfrm & "stok.a_barkod , "
        Sql = Sql & " 0.00 As Sat_Mik, 0.00 As Sat_Tut, 0.00 As Nak_Tah, "
        Sql = Sql & " 0.00 As Ban1_Tah, 0.00 As Ban2_Tah, 0.00 As Ban3_Tah, 0.00 As Ban4_Tah, 0.00 As Ban5_Tah, "
        Sql = Sql & " 1 As Ban1_id, 2 As Ban2_id, 3 As Ban3_id, 0 As Ban4_id, 0 As Ban5_id , 0.00 as Puan_Tah "
        Sql = Sql & " FROM " & KUL.tfrm & "stok"
        Sql = Sql & " WHERE " & KUL.tfrm & "stok.a_id <> 0 " & S_Grup1 & " " & S_Grup2 & " " & S_Grup3 & " " & S_Grup4 & " " & S_Grup5 & " " & S_Grup6 & " "

        ' The CbMs1 selection is taken by its AD values, not its IDs, and restricts stock by
        ' a_reftip.
        If (CbMs1.X_Secilenler("AD") <> "") Then
            Sql = Sql & " AND (" & KUL.tfrm & "stok.a_reftip IN(" & CbMs1.X_Secilenler("AD") & "))"
        End If

        TYSTUT = SQL_TABLO(Sql, "VERI", True, True, True)
        ' One detail query runs per stock item. A stock item with no lines in the range keeps all
        ' its totals at zero and still appears in the report.
        For ix = 0 To TYSTUT.Rows.Count - 1

            Sql = ""
            Sql = "SELECT a_tur, a_id, a_tarih, a_stok_id, a_ambar_id, a_mik, a_tutar"
            Sql = Sql & " FROM " & KUL.tper & "stkhdet"
            Sql = Sql & " WHERE "
            Sql = Sql & " (a_stok_id = " & NULN(TYSTUT, ix, "a_id") & ") "
            ' Both ends of the date range are converted by TTAR.TR2UK before quoting, and BETWEEN
            ' includes both end dates.
            Sql = Sql & " AND (a_tarih BETWEEN '" & Replace(TTAR.TR2UK(TbTarih1.TextBox1.Text), "'", "''") & "' AND '" & Replace(TTAR.TR2UK(TbTarih2.TextBox1.Text), "'", "''") & "') "
            ' With branches selected, lines of those branches and lines with no branch are both
            ' kept. With none selected, only lines with no branch are kept.
            If (CbM_Sube.X_Secilenler("ID") <> "") Then
                Sql = Sql & " AND (" & KUL.tper & "stkhdet.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhdet.a_sube_id IS NULL )"
            Else
                Sql = Sql & " AND (" & KUL.tper & "stkhdet.a_sube_id IS NULL)"
            End If

            Sql = Sql & " " & FTRID
            Sql = Sql & " " & Depo_Str
            TYTUT = SQL_TABLO(Sql, "VERI", True, True, True)
            ' Each sales line adds to the item's quantity and amount before its invoice's
            ' collections are apportioned.
            For ixx = 0 To TYTUT.Rows.Count - 1

                TYSTUT.Rows(ix).Item("Sat_Mik") = NULD(TYSTUT, ix, "Sat_Mik") + NULD(TYTUT, ixx, "a_mik")
                TYSTUT.Rows(ix).Item("Sat_Tut") = NULD(TYSTUT, ix, "Sat_Tut") + NULD(TYTUT, ixx, "a_tutar")

                'TAHSİLATLAR GETİRİLİYOR
                '-----------------------------------------------------------------
                Sql = ""
                ' The invoice header is fetched for every line so its total a_tuttop can serve as
                ' the denominator of the share calculation; only row 0 of the result is read.
                Sql = "SELECT a_tur, a_id, a_tuttop"
                Sql = Sql & " FROM " & KUL.tper & "stkhmas"
                Sql = Sql & " WHERE (a_tur = " & NULN(TYTUT, ixx, "a_tur") & ") AND (a_id = " & NULN(TYTUT, ixx, "a_id") & ")"

                TAHMAS = SQL_TABLO(Sql, "VERI", True, True, True)

                ' faturakapat rows tie collections to the invoice through a_ftur and a_fid, which
                ' are matched against the line's a_tur and a_id.
                Sql = "SELECT a_ftur, a_fid, a_sira, a_evrak, a_refid, a_etur, a_eid, a_cstur, a_masterid, a_cihazid, a_tarih, a_ack, a_tutar"
                Sql = Sql & " FROM " & KUL.tper & "faturakapat "
                Sql = Sql & " WHERE (a_ftur = " & NULN(TYTUT, ixx, "a_tur") & ") AND (a_fid = " & NULN(TYTUT, ixx, "a_id") & ")"
                TAH_HAR = SQL_TABLO(Sql, "VERI", True, True, True)

                ' Every collection row of the invoice is weighted by the ratio of this line's
                ' amount to the invoice total. Because this runs for each line of the invoice, the
                ' invoice's collections are shared out over all its lines.
                For ixxx = 0 To TAH_HAR.Rows.Count - 1

                    'ÖDEME ŞEKİLLERİNE GÖRE KARPATMALAR YAPILIYOR
                    '------------------------------------------------------------------------
                    If (NULN(TAH_HAR, ixxx, "a_etur") = 29) Then 'NAKİT
                        ' Worked example: an invoice total of 200 and a cash collection of 50 give
                        ' YUZDE 25, so a line of 80 adds 80 / 100 * 25 = 20 to Nak_Tah.
                        YUZDE = NULD(TAH_HAR, ixxx, "a_tutar") * 100 / NULD(TAHMAS, 0, "a_tuttop")
                        TAHTUT = NULD(TYTUT, ixx, "a_tutar") / 100 * YUZDE
                        TYSTUT.Rows(ix).Item("Nak_Tah") = NULD(TYSTUT, ix, "Nak_Tah") + TAHTUT
                    End If

                    'PUAN Tahsilat
                    '------------------------------------------------------------------------
                    If (NULN(TAH_HAR, ixxx, "a_etur") = 23) Then
                        ' Point collections use the same percentage split as cash and accumulate
                        ' into Puan_Tah.
                        YUZDE = NULD(TAH_HAR, ixxx, "a_tutar") * 100 / NULD(TAHMAS, 0, "a_tuttop")
                        TAHTUT = NULD(TYTUT, ixx, "a_tutar") / 100 * YUZDE
                        TYSTUT.Rows(ix).Item("Puan_Tah") = NULD(TYSTUT, ix, "Puan_Tah") + TAHTUT
                    End If

                    If (NULA(TAH_HAR, ixxx, "a_etur") = 65) Then 'BANKA
                        ' The bank share is computed once and then added to whichever bank slot
                        ' holds the collection's a_refid. A refid that matches none of the five
                        ' slots is not added anywhere.
                        YUZDE = NULD(TAH_HAR, ixxx, "a_tutar") * 100 / NULD(TAHMAS, 0, "a_tuttop")
                        TAHTUT = NULD(TYTUT, ixx, "a_tutar") / 100 * YUZDE
                        ' Writing Ban1_id alongside the amount records which bank the column
                        ' belongs to in the report row.
                        If (NULN(TAH_HAR, ixxx, "a_refid") = Bankalar(1)) Then
                            TYSTUT.Rows(ix).Item("Ban1_Tah") = NULD(TYSTUT, ix, "Ban1_Tah") + TAHTUT
                            TYSTUT.Rows(ix).Item("Ban1_id") = Bankalar(1)
                        End If
                        If (NULN(TAH_HAR, ixxx, "a_refid") = Bankalar(2)) Then
                            TYSTUT.Rows(ix).Item("Ban2_Tah") = NULD(TYSTUT, ix, "Ban2_Tah") + TAHTUT
                            TYSTUT.Rows(ix).Item("Ban2_id") = Bankalar(2)
                        End If
                        If (NULN(TAH_HAR, ixxx, "a_refid") = Bankalar(3)) Then
                            TYSTUT.Rows(ix).Item("Ban3_Tah") = NULD(TYSTUT, ix, "Ban3_Tah") + TAHTUT
                            TYSTUT.Rows(ix).Item("Ban3_id") = Bankalar(3)
                        End If
                        If (NULN(TAH_HAR, ixxx, "a_refid") = Bankalar(4)) Then
                            TYSTUT.Rows(ix).Item("Ban4_Tah") = NULD(TYSTUT, ix, "Ban4_Tah") + TAHTUT
                            TYSTUT.Rows(ix).Item("Ban4_id") = Bankalar(4)
                        End If
                        If (NULN(TAH_HAR, ixxx, "a_refid") = Bankalar(5)) Then
                            TYSTUT.Rows(ix).Item("Ban5_Tah") = NULD(TYSTUT, ix, "Ban5_Tah") + TAHTUT
                            TYSTUT.Rows(ix).Item("Ban5_id") = Bankalar(5)
                        End If

                    End If

                Next

            Next

        Next
        ' The report receives the item totals as R_VERI and the bank list as R_VERI1, and
        ' r_ursattah.frx is opened with R_TUR DATA1 as an MDI child of F_ANA.
        Dim FR As New FR_Goster
        FR.R_TUR = "DATA1"
        FR.R_DOSYA = "r_ursattah.frx"
        FR.R_VERI = TYSTUT
        FR.R_VERI1 = TAHLAR
        FR.R_SQL = ""
        FR.MdiParent = F_ANA
        FR.Show()
        FARE(Me, 0)
        TbTarih1.Focus()

    End Sub
#End Region

#Region "Satmal"
    ''' <summary>
    ''' Lists each individual sales line in the date and time range with its header, stock, author,
    ''' publisher and document type details, using a single query, and shows the result through
    ''' r_satliste.frx.
    ''' </summary>
    Sub satmal()
        Dim SATLST As New DataTable

        Dim Sql As String = ""
        Dim Durum As String
        Dim FTRID As String = ""

        Dim Depo_Str As String
        Dim S_Grup1 As String = ""
        Dim S_Grup2 As String = ""
        Dim S_Grup3 As String = ""
        Dim S_Grup4 As String = ""
        Dim S_Grup5 As String = ""
        Dim S_Grup6 As String = ""

        Dim SIR As String = ""

        ' Document types 12 and 13 are always appended to the IN list, whether the other types
        ' come from the selection or from SatisFatGetir.
        Durum = CbM_Belge.X_Secilenler("ID")
        If (Durum = "") Then
            FTRID = " AND ("
            FTRID = FTRID & "dbo." & KUL.tper & "stkhdet.a_fattur IN( " & SatisFatGetir() & ",12,13))"
        Else
            FTRID = " AND (dbo." & KUL.tper & "stkhdet.a_fattur IN (" & Durum & ",12,13))"
        End If


        Depo_Str = ""
        If (CbM_Depo.X_Secilenler("ID") <> "") Then
            Depo_Str = "  AND (" & KUL.tper & "stkhdet.a_ambar_id IN( " & CbM_Depo.X_Secilenler("ID") & "))"
        Else
            Depo_Str = " "
        End If

        ' The stock group filters are built exactly as in Urun_Satis_Tahsil, so a change to one
        ' should be mirrored in the other.
        If SGruplar1.G1.Text <> XL_Tumu Then
            S_Grup1 = " AND (" & KUL.tfrm & "stok.a_grup1 =N'" & Replace(Trim(SGruplar1.G1.Text), "'", "''") & "')"
        Else
            S_Grup1 = ""
        End If

        '------------------------------------------------------------------------------------
        If SGruplar1.G2.Text <> XL_Tumu Then
            S_Grup2 = " AND (" & KUL.tfrm & "stok.a_grup2 =N'" & Replace(Trim(SGruplar1.G2.Text), "'", "''") & "')"
        Else
            S_Grup2 = ""
        End If

        '------------------------------------------------------------------------------------
        If SGruplar1.G3.Text <> XL_Tumu Then
            S_Grup3 = " AND (" & KUL.tfrm & "stok.a_grup3 =N'" & Replace(Trim(SGruplar1.G3.Text), "'", "''") & "')"
        Else
            S_Grup3 = ""
        End If

        '------------------------------------------------------------------------------------
        If SGruplar1.G4.Text <> XL_Tumu Then
            S_Grup4 = " AND (" & KUL.tfrm & "stok.a_grup4 =N'" & Replace(Trim(SGruplar1.G4.Text), "'", "''") & "')"
        Else
            S_Grup4 = ""
        End If

        '------------------------------------------------------------------------------------

        If (TextBox8.Text <> "") Then
            S_Grup5 = " AND (" & KUL.tfrm & "stok.a_grup5 =N'" & Replace(TextBox8.Text, "'", "''") & "')"
        Else
            S_Grup5 = ""
        End If
        If (TextBox9.Text <> "") Then
            S_Grup6 = " AND (" & KUL.tfrm & "stok.a_grup6 =N'" & Replace(TextBox9.Text, "'", "''") & "')"
        Else
            S_Grup6 = ""
        End If

        Dim FR As FR_Goster
        ' FARE(Me, 1) here and FARE(Me, 0) after the report opens bracket the query and report
        ' setup.
        FARE(Me, 1)
        Sql = ""
        ' TOP 10000000 caps the result at ten million rows.
        Sql = Sql & "SELECT TOP 10000000 " & KUL.tper & "stkhdet.a_gc, " & KUL.tper & "stkhdet.a_tur, " & KUL.tper & "stkhdet.a_tarih, " & KUL.tper & "stkhdet.a_ambar_id, " & KUL.tfrm & "stok.a_kod, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_adi, " & KUL.tper & "stkhdet.a_mik, " & KUL.tfrm & "stok.a_birim, " & KUL.tper & "stkhdet.a_brmfiy, " & KUL.tper & "stkhdet.a_kdv, "
        Sql = Sql & " " & KUL.tper & "stkhdet.a_isk, " & KUL.tper & "stkhdet.a_tutar, " & KUL.tfrm & "yayinevi.a_adi AS yayinevi, " & KUL.tfrm & "yazar.a_adi AS yazar, "
        Sql = Sql & " " & KUL.tper & "stkhmas.a_cdate, " & KUL.tper & "stkhmas.a_ctime,"
        Sql = Sql & " " & KUL.tper & "stkhmas.a_ka, " & KUL.tper & "stkhmas.a_fattur, " & KUL.tper & "stkhmas.a_katur, "
        Sql = Sql & " " & KUL.tper & "stkhmas.a_kayer, " & KUL.tper & "stkhmas.a_ciktur,dbo." & KUL.tfrm & "stok.a_kalan AS gentop, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_grup1, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_grup2, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_grup3  "

        ' The depot stock column deptop comes from stokdeg only when depots are selected, because
        ' only then is stokdeg joined. Otherwise a constant 0.00 keeps the column set the same for
        ' the report.
        If (CbM_Depo.X_Secilenler("ID") <> "") Then
            Sql = Sql & ", dbo." & KUL.tfrm & "stokdeg.a_kalan AS deptop"
        Else
            Sql = Sql + ", 0.00 AS deptop"
        End If
        Sql = Sql & " ," & KUL.tper & "maxid.a_adi AS a_belgetur"
        Sql = Sql & " ," & KUL.tper & "maxid.a_deger"
        Sql = Sql & " FROM " & KUL.tper & "stkhdet INNER JOIN"
        ' Lines are matched to their header on a_gc, a_tur and a_id together.
        Sql = Sql & " " & KUL.tper & "stkhmas ON " & KUL.tper & "stkhdet.a_gc = " & KUL.tper & "stkhmas.a_gc AND " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "stkhmas.a_tur AND "
        Sql = Sql & " " & KUL.tper & "stkhdet.a_id = " & KUL.tper & "stkhmas.a_id INNER JOIN"
        Sql = Sql & " " & KUL.tfrm & "stok ON " & KUL.tper & "stkhdet.a_stok_id = " & KUL.tfrm & "stok.a_id "
        If (CbM_Depo.X_Secilenler("ID") <> "") Then
            ' This join uses both the stock id and the line's depot, so each line gets the
            ' remaining quantity for its own depot from stokdeg.
            Sql = Sql & " INNER JOIN dbo." & KUL.tfrm & "stokdeg ON dbo." & KUL.tfrm & "stok.a_id = dbo." & KUL.tfrm & "stokdeg.a_id AND dbo." & KUL.tper & "stkhdet.a_ambar_id = dbo." & KUL.tfrm & "stokdeg.a_ambid"
        End If
        ' Author and publisher use outer joins, so stock without them is still listed with null
        ' names. The maxid join below is inner, so a line whose a_tur has no maxid row is dropped.
        Sql = Sql & " LEFT OUTER JOIN " & KUL.tfrm & "yazar ON " & KUL.tfrm & "stok.a_yazar = " & KUL.tfrm & "yazar.a_id "
        Sql = Sql & " LEFT OUTER JOIN " & KUL.tfrm & "yayinevi ON " & KUL.tfrm & "stok.a_yayinevi = " & KUL.tfrm & "yayinevi.a_id "
        Sql = Sql & " INNER JOIN " & KUL.tper & "maxid ON  " & KUL.tper & "stkhdet.a_tur =  " & KUL.tper & "maxid.a_id "
        Sql = Sql & " WHERE (" & KUL.tper & "stkhdet.a_tarih BETWEEN N'" & Replace(TTAR.TR2UK(TbTarih1.TextBox1.Text), "'", "''") & "' and N'" & Replace(TTAR.TR2UK(TbTarih2.TextBox1.Text), "'", "''") & "')" & S_Grup1 & " " & S_Grup2 & " " & S_Grup3 & " " & S_Grup4 & " " & S_Grup5 & " " & S_Grup6 & " "
        ' Besides the date range, header creation times are limited by the two time text boxes,
        ' compared as N'' text literals.
        Sql = Sql & "  AND (" & KUL.tper & "stkhmas.a_ctime BETWEEN N'" & Replace(Stextbox1.TextBox1.Text, "'", "''") & "' and N'" & Replace(Stextbox2.TextBox1.Text, "'", "''") & "')"

        ' Branch filtering works as in Urun_Satis_Tahsil but tests the header's a_sube_id instead
        ' of the line's.
        If (CbM_Sube.X_Secilenler("ID") <> "") Then
            Sql = Sql & " AND (" & KUL.tper & "stkhmas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhmas.a_sube_id IS NULL )"
        Else
            Sql = Sql & " AND (" & KUL.tper & "stkhmas.a_sube_id IS NULL)"
        End If

        Sql = Sql & Depo_Str & FTRID

        If (CbMs1.X_Secilenler("AD") <> "") Then
            Sql = Sql & " AND (" & KUL.tfrm & "stok.a_reftip IN(" & CbMs1.X_Secilenler("AD") & "))"
        End If

        ' Each option is compared with its translation from Sozlukde_Bul for L_LISAN, so the match
        ' follows the interface language. SIR takes the column of whichever caption matches.
        If ComboBox2.Text = Sozlukde_Bul("Stok Koduna Göre", L_LISAN) Then SIR = KUL.tfrm & "stok.a_kod"
        If ComboBox2.Text = Sozlukde_Bul("Stok Adına Göre", L_LISAN) Then SIR = KUL.tfrm & "stok.a_adi"
        If ComboBox2.Text = Sozlukde_Bul("Stok Barkoduna Göre", L_LISAN) Then SIR = KUL.tfrm & "stok.a_barkod"
        If ComboBox2.Text = Sozlukde_Bul("Eser Sahibi", L_LISAN) Then SIR = KUL.tfrm & "yazar.a_adi"
        If ComboBox2.Text = Sozlukde_Bul("Yayınlayan", L_LISAN) Then SIR = KUL.tfrm & "yayinevi.a_adi"
        If ComboBox2.Text = Sozlukde_Bul("Saat", L_LISAN) Then SIR = KUL.tper & "stkhmas.a_ctime"

        ' Rows are ordered by line date first and by the chosen column within each date.
        Sql = Sql & " ORDER BY " & KUL.tper & "stkhdet.a_tarih," & SIR & ""
        SATLST = SQL_TABLO(Sql, "VERI", True, True, True)

        FR = New FR_Goster
        ' R_TUR is DATA here with no second data table, unlike the DATA1 report that also receives
        ' the bank list.
        FR.R_TUR = "DATA"
        FR.R_DOSYA = "r_satliste.frx"
        FR.R_VERI = SATLST
        FR.R_SQL = ""
        FR.MdiParent = F_ANA
        FR.Show()
        FARE(Me, 0)
        TbTarih1.Focus()

    End Sub
#End Region

End Class
