' Builds and runs two SQL Server reports from the filter controls on this form, then opens each
' result in an FR_Goster window with its own .frx layout. musteri_kar reports gross profit on
' sales to one selected customer, pricing each line's cost from whichever stock price column
' ComboBox10 names. iade totals stock lines of document types 12 and 13. Both splice the table
' prefixes KUL.tper and KUL.tfrm and the selected IDs from the multi-select boxes straight into
' the SQL text. Each builds its filter fragments first, appends them to the query, passes the text
' to SQL_TABLO and hands the resulting DataTable to the viewer.
Imports eyaz.eyazdll4
Partial Public Class rapor_satis
    Inherits System.Windows.Forms.Form

    Sub musteri_kar()
        Dim PERSONEL30 As New DataTable
        Dim sql_deyim$
        Dim sql_belge_id$
        Dim sql_belge$
        Dim sql_depo$
        Dim sql_cari$

        'grup
        Dim sql_Grup1$ = ""
        Dim sql_grup2$ = ""
        Dim sql_grup3$ = ""
        Dim sql_grup4$ = ""
        Dim sql_grup5$ = ""
        Dim sql_grup6$ = ""
        Dim sirala$ = ""
        Dim mfiyat$ = ""
        Dim fr_ac As FR_Goster

        ' Picks the stock column used as unit cost by matching ComboBox10's text against
        ' Sozlukde_Bul for each label; mfiyat is then spliced as stok.<column> into every cost
        ' expression below.
        Select Case ComboBox10.Text
            Case Sozlukde_Bul("Alış Fiyatı", L_LISAN)
                mfiyat = "a_afiyat"
            Case Sozlukde_Bul("Satış Fiyatı", L_LISAN)
                mfiyat = "a_sfiyat"
            Case Sozlukde_Bul("Ö.Fiyat1", L_LISAN)
                mfiyat = "a_ofiyat1"
            Case Sozlukde_Bul("Ö.Fiyat2", L_LISAN)
                mfiyat = "a_ofiyat2"
            Case Sozlukde_Bul("Ö.Fiyat3", L_LISAN)
                mfiyat = "a_ofiyat3"
            Case Sozlukde_Bul("Ö.Fiyat4", L_LISAN)
                mfiyat = "a_ofiyat4"
            Case Sozlukde_Bul("Ö.Fiyat5", L_LISAN)
                mfiyat = "a_ofiyat5"
            Case Sozlukde_Bul("Ö.Fiyat6", L_LISAN)
                mfiyat = "a_ofiyat6"
            Case Sozlukde_Bul("İlk Giren İlk Çıkar Fiyatı", L_LISAN)
                mfiyat = "a_mailkgilkc"
            Case Sozlukde_Bul("Son Giren İlk Çıkar Fiyatı", L_LISAN)
                mfiyat = "a_masongilkc"
            Case Sozlukde_Bul("Ortalama Maliyet", L_LISAN)
                mfiyat = "a_mayuragort"
            Case Sozlukde_Bul("Üretim Maliyet Fiyatı", L_LISAN)
                mfiyat = "a_mauretim"
        End Select

        'cari deyimi
        sql_cari = ""
        ' A customer is required: when the Tag of CARI.T_Kod gives Val 0, the user is warned,
        ' focus ends on T_Adi and no query runs.
        If Val(CARI.T_Kod.Tag) <> 0 Then
            sql_cari = "AND (stkhdet.a_cari_id = " & Val(CARI.T_Kod.Tag) & ")"
        Else
            SORU("Uyarı", "Lütfen Bir Cari Seçiniz", "T")
            CARI.T_Kod.Focus()
            CARI.T_Adi.Focus()
            Exit Sub
        End If

        'grup deyimleri()
        If SGruplar1.G1.Text = XL_Tumu Then
            sql_Grup1 = ""
        Else
            sql_Grup1 = " AND (stok.a_grup1 =N'" & Trim(SGruplar1.G1.Text).Replace("'", "''") & "')"
        End If

        If SGruplar1.G2.Text = XL_Tumu Then
            sql_grup2 = ""
        Else
            sql_grup2 = " AND (stok.a_grup2 =N'" & Trim(SGruplar1.G2.Text).Replace("'", "''") & "')"
        End If

        If SGruplar1.G3.Text = XL_Tumu Then
            sql_grup3 = ""
        Else
            sql_grup3 = " AND (stok.a_grup3 =N'" & Trim(SGruplar1.G3.Text).Replace("'", "''") & "')"
        End If

        If SGruplar1.G4.Text = XL_Tumu Then
            sql_grup4 = ""
        Else
            sql_grup4 = " AND (stok.a_grup4 =N'" & Trim(SGruplar1.G4.Text).Replace("'", "''") & "')"
        End If

        ' Groups 5 and 6 come from free text boxes, filter only when non-empty and, unlike G1 to
        ' G4, are not trimmed.
        If TextBox8.Text <> "" Then
            sql_grup5 = " AND (stok.a_grup5 =N'" & TextBox8.Text.Replace("'", "''") & "')"
        Else
            sql_grup5 = ""
        End If

        If TextBox9.Text <> "" Then
            sql_grup6 = " AND (stok.a_grup6 =N'" & TextBox9.Text.Replace("'", "''") & "')"
        Else
            sql_grup6 = ""
        End If


        'belge deyimi()
        sql_belge_id = CbM_Belge.X_Secilenler("ID")
        ' With no document type chosen, the master's a_fattur must be in the list from
        ' SatisFatGetir; otherwise the detail's a_fattur must be in the chosen IDs.
        If sql_belge_id = "" Then
            sql_belge = " AND ("
            sql_belge$ &= "stkhmas.a_fattur IN (" & SatisFatGetir() & " ))"
        Else
            sql_belge = " AND (stkhdet.a_fattur IN (" & sql_belge_id & " ))"
        End If
        'depo deyimi()
        sql_depo = ""
        ' The chosen warehouse IDs go into the IN list unquoted, so X_Secilenler("ID") must
        ' already return a comma-separated list of numbers.
        If CbM_Depo.X_Secilenler("ID") <> "" Then
            sql_depo = "AND (stkhmas.a_ambar_id IN( " & CbM_Depo.X_Secilenler("ID") & "))"
        Else
            sql_depo = ""
        End If


        'satırlar ()
        Select Case ComboBox2.Text
            Case Sozlukde_Bul("Stok Koduna Göre", L_LISAN)
                sirala = " ORDER BY stok.a_kod"
            Case Sozlukde_Bul("Stok Adına Göre", L_LISAN)
                sirala = " ORDER BY stok.a_adi"
            Case Sozlukde_Bul("Stok Barkoduna Göre", L_LISAN)
                sirala = " ORDER BY MAX(stok.a_barkod)"
            Case Sozlukde_Bul("Saat", L_LISAN)
                sirala = ""
            Case Else
                sirala = ""
        End Select

        FARE(Me, 1)
        sql_deyim$ = ""
        sql_deyim$ &= "SELECT TOP 100000000 stok.a_kod, stok.a_adi, stok.a_birim, stkhdet.a_brmfiy, "
        ' Gross profit is the line's net of VAT minus cost times quantity. For example, a_tutar
        ' 118, a_kdvtut 18, cost 20 and a_mik 4 give 100 - 80 = 20.
        sql_deyim$ &= " ((stkhdet.a_tutar - stkhdet.a_kdvtut) - (" & "stok." & mfiyat & " * stkhdet.a_mik)) AS brutkar, "
        ' The margin is net times 100 divided by cost, minus 100. The same line gives 10000 / 80 -
        ' 100 = 25. A cost price of 0 is reported as 100 instead of dividing by zero.
        sql_deyim$ &= " CASE " & "stok." & mfiyat & " WHEN 0 THEN 100 ELSE ((stkhdet.a_tutar - stkhdet.a_kdvtut) * 100) / (" & "stok." & mfiyat & " * stkhdet.a_mik) - 100 END AS brutkaryuzde, "

        sql_deyim$ &= " STOK.a_grup1, " & "stok." & mfiyat & " * stkhdet.a_mik AS maliyet, "
        ' maliyet fiyati
        sql_deyim$ &= " " & "stok." & mfiyat & " as maliyetfiy , stkhdet.a_gc, stkhdet.a_tur, stkhdet.a_id, stkhdet.a_tarih, "
        sql_deyim$ &= " SUM(stkhdet.a_mik) AS a_mik, SUM(stkhdet.a_isktut) AS a_isktut, SUM(stkhdet.a_tutar - stkhdet.a_kdvtut) AS a_tutar,"

        ' These constant columns repeat the chosen filter labels on every row so the report layout
        ' can print them. KBelge_Tur is spliced without quotes, so X_Secilenler("ADI") must
        ' already form a valid SQL expression.
        sql_deyim$ &= " N'" & KUL.FIRAD.Replace("'", "''") & "' AS KFirma, "
        sql_deyim$ &= " N'" & ComboBox10.Text.Replace("'", "''") & "' AS MTuru,"
        sql_deyim$ &= " " & CbM_Belge.X_Secilenler("ADI") & " AS KBelge_Tur, "
        sql_deyim$ &= " N'" & ComboBox2.Text.Replace("'", "''") & "' AS KSira, "
        ' Warehouse names go through TIRNAK_TEM and have their commas turned into hyphens before
        ' being quoted.
        sql_deyim$ &= " N'" & TIRNAK_TEM(CbM_Depo.X_Secilenler("AD")).Replace(",", "-") & "' AS KDepo_Adi, "
        sql_deyim$ &= " N'" & "" & "' AS KSat_Tur, "
        sql_deyim$ &= " N'" & SGruplar1.G1.Text.Replace("'", "''") & "' AS KGrup_Adi, "
        sql_deyim$ &= " N'" & ComboBox8.Text.Replace("'", "''") & "' AS KSat_Kosul, "
        sql_deyim$ &= " N'" & TextBox1.Text.Replace("'", "''") & "' AS KSat_Mik, "
        sql_deyim$ &= " N'" & TbTarih1.TextBox1.Text.Replace("'", "''") & "' AS KIS_TAR, "
        sql_deyim$ &= " N'" & TbTarih2.TextBox1.Text.Replace("'", "''") & "' AS KSS_TAR, "
        sql_deyim$ &= " N'" & TbTarih3.TextBox1.Text.Replace("'", "''") & "' AS KIA_TAR, "
        sql_deyim$ &= " N'" & TbTarih4.TextBox1.Text.Replace("'", "''") & "' AS KSA_TAR, "
        sql_deyim$ &= " N'" & CARI.T_Kod.Text.Replace("'", "''") & "  " & CARI.T_Adi.Text.Replace("'", "''") & "' AS KCari "

        sql_deyim$ &= " FROM dbo." & KUL.tper & "stkhmas AS stkhmas INNER JOIN"
        ' Master and detail join on a_gc, on the master's a_tur against the detail's a_fattur, and
        ' on the master's a_id against the detail's a_fatid.
        sql_deyim$ &= " dbo." & KUL.tper & "stkhdet AS stkhdet ON stkhmas.a_gc = stkhdet.a_gc AND stkhmas.a_tur = stkhdet.a_fattur AND stkhmas.a_id = stkhdet.a_fatid INNER JOIN"
        sql_deyim$ &= " dbo." & KUL.tfrm & "stok AS stok ON stkhdet.a_stok_id = stok.a_id"
        ' The date range uses only TbTarih1 and TbTarih2, converted by TTAR.TR2UK. TbTarih3 and
        ' TbTarih4 appear only as label columns.
        sql_deyim$ &= " WHERE (stkhmas.a_tarih BETWEEN N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text) & "' AND N'" & TTAR.TR2UK(TbTarih2.TextBox1.Text) & "') "
        ' Chosen branches also let in rows with a NULL branch. With no branch chosen, only
        ' NULL-branch rows remain.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            sql_deyim$ &= " AND (stkhmas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR stkhmas.a_sube_id IS NULL )"
        Else
            sql_deyim$ &= " AND (stkhmas.a_sube_id IS NULL)"
        End If

        ' The AD values are spliced into IN unquoted, so they must already be SQL literals.
        If CbMs1.X_Secilenler("AD") <> "" Then
            sql_deyim$ &= " AND (stok.a_reftip IN(" & CbMs1.X_Secilenler("AD") & "))"
        End If
        sql_deyim$ &= " " & sql_belge
        sql_deyim$ &= " " & sql_depo
        sql_deyim$ &= " " & sql_cari
        sql_deyim$ &= " " & sql_Grup1
        sql_deyim$ &= " " & sql_grup2
        sql_deyim$ &= " " & sql_grup3
        sql_deyim$ &= " " & sql_grup4
        sql_deyim$ &= " " & sql_grup5
        sql_deyim$ &= " " & sql_grup6
        ' Every non-aggregated selected expression, including the profit and margin expressions,
        ' is repeated here as SQL Server requires. Sums therefore merge only rows sharing the
        ' detail's a_id, a_gc, a_tur, a_tarih and unit price.
        sql_deyim$ &= " GROUP BY stok.a_kod, stok.a_adi, stok.a_birim, stkhdet.a_brmfiy, "

        sql_deyim$ &= " STOK.a_grup1, STOK." & mfiyat & " * stkhdet.a_mik, STOK." & mfiyat & ", stkhdet.a_gc, stkhdet.a_tur,"
        sql_deyim$ &= " stkhdet.a_id, stkhdet.a_tarih, "
        sql_deyim$ &= " CASE " & "stok." & mfiyat & " WHEN 0 THEN  100 ELSE ((stkhdet.a_tutar - stkhdet.a_kdvtut) * 100) / (" & "stok." & mfiyat & " * stkhdet.a_mik) - 100 END, "
        sql_deyim$ &= " (stkhdet.a_tutar - stkhdet.a_kdvtut) - " & "stok." & mfiyat & " * stkhdet.a_mik"
        ' sirala is appended last, after GROUP BY, and it may be empty.
        sql_deyim$ &= sirala

        ' The viewer receives the finished table (R_TUR "DATA", R_SQL empty) and opens as an MDI
        ' child of F_ANA.
        PERSONEL30 = SQL_TABLO(sql_deyim$, "VERI", True, True, True)
        fr_ac = New FR_Goster

        fr_ac.R_TUR = "DATA"
        fr_ac.R_DOSYA = "r_musbrutkar.frx"
        fr_ac.R_VERI = PERSONEL30
        fr_ac.R_SQL = ""
        fr_ac.MdiParent = F_ANA
        fr_ac.Show()
        TbTarih1.Focus()

    End Sub

    Sub iade()
        Dim PERSONEL30 As New DataTable
        Dim sql_belge$
        Dim sql_depo$
        Dim sql_deyim$ = ""
        ' Only detail lines of document types 12 and 13 are taken here. These tables are
        ' referenced by their full prefixed names rather than aliases.
        sql_belge = " ("
        sql_belge$ &= KUL.tper & "stkhdet.a_fattur IN (12,13)"
        sql_belge$ &= ")"
        sql_depo = ""
        If CbM_Depo.X_Secilenler("ID") <> "" Then
            sql_depo = "AND (" & KUL.tper & "stkhmas.a_ambar_id IN( " & CbM_Depo.X_Secilenler("ID") & "))"
        Else
            sql_depo = ""
        End If
        Dim stk_iade As FR_Goster

        ' The cursor is set with FARE(Me, 1) before the query and reset with FARE(Me, 0) after the
        ' viewer opens.
        FARE(Me, 1)
        sql_deyim$ = ""
        sql_deyim$ &= "SELECT TOP 100000000 dbo." & KUL.tper & "stkhdet.a_tarih, dbo." & KUL.tfrm & "stok.a_kod, dbo." & KUL.tfrm & "stok.a_adi, dbo." & KUL.tfrm & "stok.a_birim, "
        sql_deyim$ &= " SUM(dbo." & KUL.tper & "stkhdet.a_mik) AS a_mik, AVG(dbo." & KUL.tper & "stkhdet.a_brmfiy) AS a_brmfiy, SUM(ROUND(dbo." & KUL.tper & "stkhdet.a_kdvtut, 2))"
        sql_deyim$ &= " AS a_kdv, SUM(dbo." & KUL.tper & "stkhdet.a_isktut) AS a_isktut, SUM(dbo." & KUL.tper & "stkhdet.a_tutar) AS a_tutar, N'" & KUL.FIRAD.Replace("'", "''") & "' as firma, " & CbM_Belge.X_Secilenler("ADI") & " as depo, N'" & TbTarih1.TextBox1.Text.Replace("'", "''") & "' as itar, N'" & TbTarih2.TextBox1.Text.Replace("'", "''") & "' as star"
        sql_deyim$ &= " FROM dbo." & KUL.tper & "stkhmas INNER JOIN"
        sql_deyim$ &= " dbo." & KUL.tper & "stkhdet ON dbo." & KUL.tper & "stkhmas.a_gc = dbo." & KUL.tper & "stkhdet.a_gc AND "
        ' Unlike musteri_kar, this join matches the master's a_tur and a_id to the detail's a_tur
        ' and a_id.
        sql_deyim$ &= " dbo." & KUL.tper & "stkhmas.a_tur = dbo." & KUL.tper & "stkhdet.a_tur AND dbo." & KUL.tper & "stkhmas.a_id = dbo." & KUL.tper & "stkhdet.a_id INNER JOIN"
        sql_deyim$ &= " dbo." & KUL.tfrm & "stok ON dbo." & KUL.tper & "stkhdet.a_stok_id = dbo." & KUL.tfrm & "stok.a_id"
        ' Dates come from TarihUk on TbTarih1 and TbTarih2 and are quoted as N'' literals.
        sql_deyim$ &= " WHERE " & sql_belge & " AND (dbo." & KUL.tper & "stkhmas.a_tarih BETWEEN N'" & TbTarih1.TarihUk() & "' AND "
        sql_deyim$ &= " N'" & TbTarih2.TarihUk() & "')" & sql_depo
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            sql_deyim$ &= " AND (" & KUL.tper & "stkhmas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhmas.a_sube_id IS NULL )"
        Else
            sql_deyim$ &= " AND (" & KUL.tper & "stkhmas.a_sube_id IS NULL)"
        End If
        ' Grouping also includes the detail's a_mik, unit price, rounded VAT, discount and amount.
        ' SUM and AVG therefore merge only lines that match on all of these as well as stock and
        ' date.
        sql_deyim$ &= " GROUP BY dbo." & KUL.tfrm & "stok.a_kod, dbo." & KUL.tfrm & "stok.a_adi, dbo." & KUL.tfrm & "stok.a_birim, dbo." & KUL.tper & "stkhdet.a_mik, dbo." & KUL.tper & "stkhdet.a_brmfiy, "
        sql_deyim$ &= " ROUND(dbo." & KUL.tper & "stkhdet.a_kdvtut, 2), dbo." & KUL.tper & "stkhdet.a_isktut, dbo." & KUL.tper & "stkhdet.a_tutar, dbo." & KUL.tper & "stkhdet.a_tarih"

        PERSONEL30 = SQL_TABLO(sql_deyim$, "VERI", True, True, True)
        stk_iade = New FR_Goster

        stk_iade.R_TUR = "DATA"
        stk_iade.R_DOSYA = "r_iade.frx"
        stk_iade.R_VERI = PERSONEL30
        stk_iade.R_SQL = ""
        stk_iade.MdiParent = F_ANA
        stk_iade.Show()
        FARE(Me, 0)
        TbTarih1.Focus()

    End Sub


End Class
