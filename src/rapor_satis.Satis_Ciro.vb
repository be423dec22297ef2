' Builds a sales turnover report. It turns the form's filter controls into SQL fragments, runs a
' grouped sales query per stock and warehouse, then runs a matching returns query and folds the
' return totals into the sales rows before opening the report viewer. The same sales query is run
' twice to fill two tables, and each change to one is made to the other at the same row index, so
' both stay in step. The filters built at the top are shared by both queries except the
' document-type filter, which applies to sales only, since returns use a fixed type list.
Imports eyaz

Partial Public Class rapor_satis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the filter controls, date boxes, KUL and CARI as they stand at call time, then builds
    ''' and runs all queries and opens the report in one pass.
    ''' </summary>
    Public Sub Satis_Ciro()
        ' SL_TUTAR and SL_TUTAR_2 end up holding the same rows; the first is passed as R_VERI and
        ' the second as R_VERI1.
        Dim SL_TUTAR As New DataTable
        Dim SL_TUTAR_2 As New DataTable

        Dim dt_iade As New DataTable

        Dim sql_iade As String
        Dim sql_belge As String
        Dim sql_depo As String

        ' maliyet starts empty and is set only by a matching Select Case branch below.
        Dim maliyet As String = ""
        Dim secilen_alan As String
        Dim filtre1 As String

        '////// Stok Filtreleri
        If SGruplar1.G1.Text = eyazdll4.XL_Tumu Then
            filtre1 = ""
        Else
            filtre1 = " AND (STK.a_grup1 =N'" & Trim(SGruplar1.G1.Text).Replace("'", "''") & "')"
        End If
        Dim filtre2 As String
        If SGruplar1.G2.Text = eyazdll4.XL_Tumu Then
            filtre2 = ""
        Else
            filtre2 = " AND (STK.a_grup2 =N'" & Trim(SGruplar1.G2.Text).Replace("'", "''") & "')"
        End If
        Dim filtre3 As String
        If SGruplar1.G3.Text = eyazdll4.XL_Tumu Then
            filtre3 = ""
        Else
            filtre3 = " AND (STK.a_grup3 =N'" & Trim(SGruplar1.G3.Text).Replace("'", "''") & "')"
        End If
        Dim filtre4 As String
        If SGruplar1.G4.Text = eyazdll4.XL_Tumu Then
            filtre4 = ""
        Else
            filtre4 = " AND (STK.a_grup4 =N'" & Trim(SGruplar1.G4.Text).Replace("'", "''") & "')"
        End If
        Dim filtre5 As String
        ' Groups 5 and 6 come from plain text boxes, where an empty box means no filter, and the
        ' text is used untrimmed.
        If TextBox8.Text <> "" Then
            filtre5 = " AND (STK.a_grup5 =N'" & TextBox8.Text.Replace("'", "''") & "')"
        Else
            filtre5 = ""
        End If
        Dim filtre6 As String
        If TextBox9.Text <> "" Then
            filtre6 = " AND (STK.a_grup6 =N'" & TextBox9.Text.Replace("'", "''") & "')"
        Else
            filtre6 = ""
        End If
        ' X_Secilenler("ID") is placed inside IN(...) as a list, and an empty result means nothing
        ' was picked.
        sql_belge = CbM_Belge.X_Secilenler("ID")

        'SATIS SQL FATUR ID LERI
        If sql_belge = "" Then
            sql_belge = " AND ("

            sql_belge &= "SHD.a_fattur IN (" & SatisFatGetir() & "))"

        Else
            sql_belge = " AND (SHD.a_fattur IN (" & sql_belge & "))"
        End If
        sql_depo = ""
        ' The depot filter is shared by both queries, and with no depot picked all warehouses are
        ' included.
        If CbM_Depo.X_Secilenler("ID") <> "" Then
            sql_depo = "AND (SHD.a_ambar_id IN( " & CbM_Depo.X_Secilenler("ID") & "))"
        Else
            sql_depo = ""
        End If

        ' The combo text is compared with each label as translated by Sozlukde_Bul for L_LISAN, so
        ' the choice matches in the current interface language; the chosen stock column becomes
        ' Secilen_Maliyet.
        Select Case ComboBox10.Text
            Case Sozlukde_Bul("Alış Fiyatı", L_LISAN)
                maliyet = "STK.a_afiyat"
            Case Sozlukde_Bul("Satış Fiyatı", L_LISAN)
                maliyet = "STK.a_sfiyat"
            Case Sozlukde_Bul("Ö.Fiyat1", L_LISAN)
                maliyet = "STK.a_ofiyat1"
            Case Sozlukde_Bul("Ö.Fiyat2", L_LISAN)
                maliyet = "STK.a_ofiyat2"
            Case Sozlukde_Bul("Ö.Fiyat3", L_LISAN)
                maliyet = "STK.a_ofiyat3"
            Case Sozlukde_Bul("Ö.Fiyat4", L_LISAN)
                maliyet = "STK.a_ofiyat4"
            Case Sozlukde_Bul("Ö.Fiyat5", L_LISAN)
                maliyet = "STK.a_ofiyat5"
            Case Sozlukde_Bul("Ö.Fiyat6", L_LISAN)
                maliyet = "STK.a_ofiyat6"
            Case Sozlukde_Bul("İlk Giren İlk Çıkar Fiyatı", L_LISAN)
                maliyet = "STK.a_mailkgilkc"
            Case Sozlukde_Bul("Son Giren İlk Çıkar Fiyatı", L_LISAN)
                maliyet = "STK.a_masongilkc"
            Case Sozlukde_Bul("Ortalama Maliyet", L_LISAN)
                maliyet = "STK.a_mayuragort"
            Case Sozlukde_Bul("Üretim Maliyet Fiyatı", L_LISAN)
                maliyet = "STK.a_mauretim"
        End Select

        ' Sums quantity, VAT, discount and amount per stock and warehouse, and also per the
        ' non-aggregated stock, stock-per-warehouse and maxid columns.
        secilen_alan = "SELECT SHD.a_stok_id, STK.a_kod AS Stok_Kodu, STK.a_adi AS Stok_Adi, SHD.a_ambar_id, AMB.a_adi AS Depo_Adi, "
        secilen_alan += " STK.a_giren, STK.a_cikan, STK.a_kalan, STK.a_afiyat, STK.a_sfiyat, STK.a_mailkgilkc, STK.a_masongilkc, "
        secilen_alan += " STK.a_mayuragort, SDE.a_giren AS dep_gir, SDE.a_cikan AS dep_cik, SDE.a_kalan AS dep_kal, "
        secilen_alan &= " " & maliyet & " As Secilen_Maliyet , "
        ' Company, chosen dates and chosen depot names are added as constant columns so the report
        ' can print them from any row.
        secilen_alan &= " N'" & KUL.FIRMA.Replace("'", "''") & "' As Firma_Kodu , "
        secilen_alan &= " N'" & KUL.FIRAD.Replace("'", "''") & "' As Firma_Adi , "
        ' The dates appear here exactly as typed, while the WHERE clause uses the TTAR.TR2UK form
        ' of the same text.
        secilen_alan &= " N'" & TbTarih1.TextBox1.Text.Replace("'", "''") & "' As Sec_Bas_tar , "
        secilen_alan &= " N'" & TbTarih2.TextBox1.Text.Replace("'", "''") & "' As Sec_Son_tar , "
        ' Commas in the depot name list become hyphens.
        secilen_alan &= " N'" & TIRNAK_TEM(CbM_Depo.X_Secilenler("AD")).Replace(",", "-") & "' As Sec_Depo ,"
        secilen_alan += " Maxid.a_deger,"
        secilen_alan += "SUM(SHD.a_mik) AS Miktar, SUM(SHD.a_kdvtut) AS Kdv, SUM(SHD.a_isktut) AS Iskonto, SUM(SHD.a_tutar) AS Tutar,"


        ' The zero return columns give every sales row a place for the merge loop to add return
        ' totals into.
        secilen_alan += " 0.00 AS IadeMiktar ,"
        secilen_alan += " 0.00 AS IadeKdv ,"
        secilen_alan += " 0.00 AS IadeIskonto ,"
        secilen_alan += " 0.00 AS IadeTutar "

        secilen_alan += " FROM "
        ' KUL.tper prefixes the stkhdet and maxid tables and KUL.tfrm prefixes stok, ambar and
        ' stokdeg.
        secilen_alan &= " " & KUL.tper & "stkhdet AS SHD INNER JOIN"
        secilen_alan &= " " & KUL.tfrm & "stok AS STK ON SHD.a_stok_id = STK.a_id INNER JOIN"
        secilen_alan &= " " & KUL.tfrm & "ambar AS AMB ON SHD.a_ambar_id = AMB.a_id INNER JOIN"
        secilen_alan &= " " & KUL.tfrm & "stokdeg AS SDE ON SHD.a_stok_id = SDE.a_id AND SHD.a_ambar_id = SDE.a_ambid INNER JOIN"
        secilen_alan &= " " & KUL.tper & "maxid AS Maxid ON SHD.a_tur = Maxid.a_id"
        secilen_alan += " WHERE "
        ' BETWEEN includes both end dates.
        secilen_alan &= " (SHD.a_tarih BETWEEN N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text).Replace("'", "''") & "' AND N'" & TTAR.TR2UK(TbTarih2.TextBox1.Text).Replace("'", "''") & "') "
        ' With branches picked, rows with a chosen branch id or with no branch are kept; with none
        ' picked, only rows without a branch remain.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            secilen_alan &= " AND (SHD.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR SHD.a_sube_id IS NULL )"
        Else
            secilen_alan += " AND (SHD.a_sube_id IS NULL)"
        End If

        ' Val turns the Tag into a number, so an empty or non-numeric Tag gives 0 and leaves out
        ' the customer filter.
        If Val(CARI.T_Kod.Tag) <> 0 Then secilen_alan &= " AND (SHD.a_cari_id = " & Val(CARI.T_Kod.Tag) & ")"

        ' The AD values go into IN(...) as returned, with no quoting added here.
        If CbMs1.X_Secilenler("AD") <> "" Then
            secilen_alan &= " AND (STK.a_reftip IN(" & CbMs1.X_Secilenler("AD") & "))"
        End If
        secilen_alan &= " " & sql_belge

        secilen_alan &= " " & sql_depo
        secilen_alan &= " " & filtre1
        secilen_alan &= " " & filtre2
        secilen_alan &= " " & filtre3
        secilen_alan &= " " & filtre4
        secilen_alan &= " " & filtre5
        secilen_alan &= " " & filtre6

        ' maliyet is repeated in GROUP BY because it is selected without an aggregate.
        secilen_alan += " GROUP BY SHD.a_stok_id, STK.a_kod, STK.a_adi, SHD.a_ambar_id, AMB.a_adi, STK.a_giren, STK.a_cikan, STK.a_kalan, STK.a_afiyat, STK.a_sfiyat, STK.a_mailkgilkc, "
        secilen_alan &= " STK.a_masongilkc, STK.a_mayuragort, SDE.a_giren, SDE.a_cikan, SDE.a_kalan, " & maliyet & " , Maxid.a_deger"
        ' Running the same text twice gives two separate tables with the same rows in the same
        ' order. The merge loop relies on that when it reuses one row index for both.
        SL_TUTAR = SQL_TABLO(secilen_alan, "VERI", True, True, True)
        SL_TUTAR_2 = SQL_TABLO(secilen_alan, "VERI", True, True, True)
        ' iade sql
        sql_iade = "SELECT SHD.a_stok_id, STK.a_kod AS Stok_Kodu, STK.a_adi AS Stok_Adi,"
        sql_iade += "SUM(SHD.a_mik) AS Miktar, SUM(SHD.a_kdvtut) AS Kdv, SUM(SHD.a_isktut) AS Iskonto, SUM(SHD.a_tutar) AS Tutar, SHD.a_ambar_id, AMB.a_adi AS Depo_Adi, "
        sql_iade += " STK.a_giren, STK.a_cikan, STK.a_kalan, STK.a_afiyat, STK.a_sfiyat, STK.a_mailkgilkc, STK.a_masongilkc, "
        sql_iade += " STK.a_mayuragort, SDE.a_giren AS dep_gir, SDE.a_cikan AS dep_cik, SDE.a_kalan AS dep_kal, "
        sql_iade &= " " & maliyet & " As Secilen_Maliyet , "
        sql_iade &= " N'" & KUL.FIRMA.Replace("'", "''") & "' As Firma_Kodu , "
        sql_iade &= " N'" & KUL.FIRAD.Replace("'", "''") & "' As Firma_Adi , "
        sql_iade &= " N'" & TbTarih1.TextBox1.Text.Replace("'", "''") & "' As Sec_Bas_tar , "
        sql_iade &= " N'" & TbTarih2.TextBox1.Text.Replace("'", "''") & "' As Sec_Son_tar , "
        sql_iade &= " N'" & TIRNAK_TEM(CbM_Depo.X_Secilenler("AD")).Replace(",", "-") & "' As Sec_Depo ,"
        sql_iade += " Maxid.a_deger"


        sql_iade += " FROM "
        sql_iade &= " " & KUL.tper & "stkhdet AS SHD INNER JOIN"
        sql_iade &= " " & KUL.tfrm & "stok AS STK ON SHD.a_stok_id = STK.a_id INNER JOIN"
        sql_iade &= " " & KUL.tfrm & "ambar AS AMB ON SHD.a_ambar_id = AMB.a_id INNER JOIN"
        sql_iade &= " " & KUL.tfrm & "stokdeg AS SDE ON SHD.a_stok_id = SDE.a_id AND SHD.a_ambar_id = SDE.a_ambid INNER JOIN"
        sql_iade &= " " & KUL.tper & "maxid AS Maxid ON SHD.a_tur = Maxid.a_id"
        sql_iade += " WHERE "
        sql_iade &= " (SHD.a_tarih BETWEEN N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text).Replace("'", "''") & "' AND N'" & TTAR.TR2UK(TbTarih2.TextBox1.Text).Replace("'", "''") & "') "
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            sql_iade &= " AND (SHD.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR SHD.a_sube_id IS NULL )"
        Else
            sql_iade += " AND (SHD.a_sube_id IS NULL)"
        End If
        If Val(CARI.T_Kod.Tag) <> 0 Then sql_iade &= " AND (SHD.a_cari_id = " & Val(CARI.T_Kod.Tag) & ")"
        ' Returns are limited to these fixed a_fattur values, and the CbM_Belge selection does not
        ' apply here.
        sql_iade &= " AND (SHD.a_fattur IN (12,13,88))"
        If CbMs1.X_Secilenler("AD") <> "" Then
            sql_iade &= " AND (STK.a_reftip IN(" & CbMs1.X_Secilenler("AD") & "))"
        End If
        sql_iade &= " " & sql_depo

        sql_iade &= " " & filtre1
        sql_iade &= " " & filtre2
        sql_iade &= " " & filtre3
        sql_iade &= " " & filtre4
        sql_iade &= " " & filtre5
        sql_iade &= " " & filtre6
        sql_iade += " GROUP BY SHD.a_stok_id, STK.a_kod, STK.a_adi, SHD.a_ambar_id, AMB.a_adi, STK.a_giren, STK.a_cikan, STK.a_kalan, STK.a_afiyat, STK.a_sfiyat, STK.a_mailkgilkc, "
        sql_iade &= " STK.a_masongilkc, STK.a_mayuragort, SDE.a_giren, SDE.a_cikan, SDE.a_kalan, " & maliyet & " , Maxid.a_deger"
        dt_iade = SQL_TABLO(sql_iade, "VERI", True, True, True)
        Dim secim() As DataRow
        For i As Integer = 0 To dt_iade.Rows.Count - 1
            ' Rows are matched by stock id and warehouse, as both queries group per stock and
            ' warehouse. The first matching sales row takes the return totals, and each
            ' matching return row adds to them.
            secim = SL_TUTAR.Select("a_stok_id =" & NULN(dt_iade, i, "a_stok_id") & " AND a_ambar_id =" & NULN(dt_iade, i, "a_ambar_id"))
            ' Example: a return row for stock 5 in warehouse 2 with Miktar 3 raises the matching
            ' sales row's IadeMiktar from 0 to 3, and a second return row for the same pair adds
            ' on top.
            If secim.Length <> 0 Then
                ' The index found in SL_TUTAR is also used for SL_TUTAR_2. This holds because both
                ' were filled by the same query and receive the same appends.
                Dim satir As Integer = SL_TUTAR.Rows.IndexOf(secim(0))
                SL_TUTAR.Rows(satir)("IadeMiktar") = NULD(SL_TUTAR, satir, "IadeMiktar") + NULD(dt_iade, i, "Miktar")
                SL_TUTAR.Rows(satir)("IadeKdv") = NULD(SL_TUTAR, satir, "IadeKdv") + NULD(dt_iade, i, "Kdv")
                SL_TUTAR.Rows(satir)("IadeIskonto") = NULD(SL_TUTAR, satir, "IadeIskonto") + NULD(dt_iade, i, "Iskonto")
                SL_TUTAR.Rows(satir)("IadeTutar") = NULD(SL_TUTAR, satir, "IadeTutar") + NULD(dt_iade, i, "Tutar")

                SL_TUTAR_2.Rows(satir)("IadeMiktar") = NULD(SL_TUTAR_2, satir, "IadeMiktar") + NULD(dt_iade, i, "Miktar")
                SL_TUTAR_2.Rows(satir)("IadeKdv") = NULD(SL_TUTAR_2, satir, "IadeKdv") + NULD(dt_iade, i, "Kdv")
                SL_TUTAR_2.Rows(satir)("IadeIskonto") = NULD(SL_TUTAR_2, satir, "IadeIskonto") + NULD(dt_iade, i, "Iskonto")
                SL_TUTAR_2.Rows(satir)("IadeTutar") = NULD(SL_TUTAR_2, satir, "IadeTutar") + NULD(dt_iade, i, "Tutar")
            Else

                ' A return with no sales row for its stock and warehouse gets its own row with the
                ' return totals filled in, while Miktar, Kdv, Iskonto and Tutar are not assigned.
                SL_TUTAR.Rows.Add()
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("a_stok_id") = NULN(dt_iade, i, "a_stok_id")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("Stok_Kodu") = NULA(dt_iade, i, "Stok_Kodu")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("Stok_Adi") = NULA(dt_iade, i, "Stok_Adi")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("IadeMiktar") = NULD(dt_iade, i, "Miktar")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("IadeKdv") = NULD(dt_iade, i, "Kdv")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("IadeIskonto") = NULD(dt_iade, i, "Iskonto")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("IadeTutar") = NULD(dt_iade, i, "Tutar")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("a_ambar_id") = NULD(dt_iade, i, "a_ambar_id")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("Depo_Adi") = NULA(dt_iade, i, "Depo_Adi")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("a_giren") = NULD(dt_iade, i, "a_giren")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("a_cikan") = NULD(dt_iade, i, "a_cikan")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("a_kalan") = NULD(dt_iade, i, "a_kalan")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("a_afiyat") = NULD(dt_iade, i, "a_afiyat")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("a_sfiyat") = NULD(dt_iade, i, "a_sfiyat")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("a_mailkgilkc") = NULD(dt_iade, i, "a_mailkgilkc")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("a_masongilkc") = NULD(dt_iade, i, "a_masongilkc")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("a_mayuragort") = NULD(dt_iade, i, "a_mayuragort")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("dep_gir") = NULD(dt_iade, i, "dep_gir")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("dep_cik") = NULD(dt_iade, i, "dep_cik")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("dep_kal") = NULD(dt_iade, i, "dep_kal")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("Secilen_Maliyet") = NULD(dt_iade, i, "Secilen_Maliyet")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("a_deger") = NULD(dt_iade, i, "a_deger")

                ' The constant header columns are copied as well, so a return-only row carries the
                ' same company, date and depot values as the others.
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("Firma_Kodu") = NULA(dt_iade, i, "Firma_Kodu")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("Firma_Adi") = NULA(dt_iade, i, "Firma_Adi")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("Sec_Bas_tar") = NULA(dt_iade, i, "Sec_Bas_tar")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("Sec_Son_tar") = NULA(dt_iade, i, "Sec_Son_tar")
                SL_TUTAR.Rows(SL_TUTAR.Rows.Count - 1)("Sec_Depo") = NULA(dt_iade, i, "Sec_Depo")


                ' The same row is appended to SL_TUTAR_2 so the two tables keep equal row counts
                ' and order for later index lookups.
                SL_TUTAR_2.Rows.Add()
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("a_stok_id") = NULN(dt_iade, i, "a_stok_id")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("Stok_Kodu") = NULA(dt_iade, i, "Stok_Kodu")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("Stok_Adi") = NULA(dt_iade, i, "Stok_Adi")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("IadeMiktar") = NULD(dt_iade, i, "Miktar")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("IadeKdv") = NULD(dt_iade, i, "Kdv")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("IadeIskonto") = NULD(dt_iade, i, "Iskonto")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("IadeTutar") = NULD(dt_iade, i, "Tutar")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("a_ambar_id") = NULD(dt_iade, i, "a_ambar_id")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("Depo_Adi") = NULA(dt_iade, i, "Depo_Adi")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("a_giren") = NULD(dt_iade, i, "a_giren")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("a_cikan") = NULD(dt_iade, i, "a_cikan")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("a_kalan") = NULD(dt_iade, i, "a_kalan")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("a_afiyat") = NULD(dt_iade, i, "a_afiyat")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("a_sfiyat") = NULD(dt_iade, i, "a_sfiyat")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("a_mailkgilkc") = NULD(dt_iade, i, "a_mailkgilkc")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("a_masongilkc") = NULD(dt_iade, i, "a_masongilkc")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("a_mayuragort") = NULD(dt_iade, i, "a_mayuragort")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("dep_gir") = NULD(dt_iade, i, "dep_gir")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("dep_cik") = NULD(dt_iade, i, "dep_cik")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("dep_kal") = NULD(dt_iade, i, "dep_kal")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("Secilen_Maliyet") = NULD(dt_iade, i, "Secilen_Maliyet")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("a_deger") = NULD(dt_iade, i, "a_deger")

                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("Firma_Kodu") = NULA(dt_iade, i, "Firma_Kodu")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("Firma_Adi") = NULA(dt_iade, i, "Firma_Adi")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("Sec_Bas_tar") = NULA(dt_iade, i, "Sec_Bas_tar")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("Sec_Son_tar") = NULA(dt_iade, i, "Sec_Son_tar")
                SL_TUTAR_2.Rows(SL_TUTAR_2.Rows.Count - 1)("Sec_Depo") = NULA(dt_iade, i, "Sec_Depo")
            End If
        Next

        ' The viewer gets both tables and the report file, and R_SQL is left empty because the
        ' data is passed in directly.
        Dim FR As New FR_Goster
        FR.R_TUR = "DATA1"
        FR.R_DOSYA = "r_satciro.frx"
        FR.R_VERI = SL_TUTAR
        FR.R_VERI1 = SL_TUTAR_2
        FR.R_SQL = ""
        ' The viewer opens as a child of F_ANA and is shown modeless, so this method returns while
        ' the report stays open.
        FR.MdiParent = F_ANA
        FR.Show()

        ' FARE(Me, 0) runs only after the report window has been shown.
        FARE(Me, 0)
    End Sub

End Class
