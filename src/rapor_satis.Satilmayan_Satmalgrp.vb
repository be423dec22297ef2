' Two report builders for the sales-report form. Each turns the form's filter controls into SQL
' text and passes the resulting DataTable to an FR_Goster window with a .frx layout. satilmayan
' finds stock items with no outgoing (a_gc = 'C') movement in the date range. It clears this
' user's rows in g_stok, checks each filtered stock item with its own stkhdet query, inserts the
' items with no match, then reads g_stok back joined to stok. satmalgrp returns the matching
' outgoing movement lines themselves, ordered by date and then a chosen key.
Imports eyaz.eyazdll4

Partial Public Class rapor_satis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists stock items with no outgoing movement in the period, using g_stok as a per-user
    ''' scratch list between the per-item checks and the final report query.
    ''' </summary>
    Public Sub satilmayan()
        Dim VERI As DataTable
        Dim VERIK As DataTable
        Dim KOMUT As String
        Dim I As Long
        Dim S_GRUP1 As String = ""
        Dim S_GRUP2 As String = ""
        Dim S_GRUP3 As String = ""
        Dim S_GRUP4 As String = ""
        Dim S_GRUP5 As String = ""
        Dim S_GRUP6 As String = ""
        Dim FAT As String = ""
        Dim AMB As String = ""
        Dim def As String = ""
        ' This depot filter goes only into the per-item movement query, not into the stock list. A
        ' depot selection therefore narrows which sales count, not which items are listed.
        If CbM_Depo.X_Secilenler("ID") <> "" Then
            def = "AND (" & KUL.tper & "stkhdet.a_ambar_id IN( " & CbM_Depo.X_Secilenler("ID") & "))"
        Else
            def = ""
        End If
        Dim FID As String
        ' When no document type is picked, SatisFatGetir() supplies the a_fattur list. The
        ' movement check is therefore always restricted by document type.
        FID = CbM_Belge.X_Secilenler("ID")
        If FID = "" Then
            FAT = " AND ("
            FAT = FAT & "dbo." & KUL.tper & "stkhdet.a_fattur IN( " & SatisFatGetir() & "))"
        Else
            FAT = " AND (dbo." & KUL.tper & "stkhdet.a_fattur IN (" & FID & "))"
        End If
        ' A group combo showing the XL_Tumu text adds no filter. Otherwise the trimmed text is
        ' matched with quotes doubled, so " O'Neil " becomes a_grup1 = N'O''Neil'.
        If SGruplar1.G1.Text = XL_Tumu Then S_GRUP1 = "" Else S_GRUP1 = " AND (" & KUL.tfrm & "stok.a_grup1 =N'" & Replace(Trim(SGruplar1.G1.Text), "'", "''") & "')"
        If SGruplar1.G2.Text = XL_Tumu Then S_GRUP2 = "" Else S_GRUP2 = " AND (" & KUL.tfrm & "stok.a_grup2 =N'" & Replace(Trim(SGruplar1.G2.Text), "'", "''") & "')"
        If SGruplar1.G3.Text = XL_Tumu Then S_GRUP3 = "" Else S_GRUP3 = " AND (" & KUL.tfrm & "stok.a_grup3 =N'" & Replace(Trim(SGruplar1.G3.Text), "'", "''") & "')"
        If SGruplar1.G4.Text = XL_Tumu Then S_GRUP4 = "" Else S_GRUP4 = " AND (" & KUL.tfrm & "stok.a_grup4 =N'" & Replace(Trim(SGruplar1.G4.Text), "'", "''") & "')"
        ' Groups 5 and 6 come from free text boxes. They are not trimmed, and an empty box adds no
        ' filter.
        If TextBox8.Text <> "" Then S_GRUP5 = " AND (" & KUL.tfrm & "stok.a_grup5 =N'" & Replace(TextBox8.Text, "'", "''") & "')" Else S_GRUP5 = ""
        If TextBox9.Text <> "" Then S_GRUP6 = " AND (" & KUL.tfrm & "stok.a_grup6 =N'" & Replace(TextBox9.Text, "'", "''") & "')" Else S_GRUP6 = ""
        Call FARE(Me)
        KOMUT = ""
        ' This user's earlier rows are deleted first, so g_stok holds only this run's results when
        ' it is read back at the end.
        KOMUT = "DELETE FROM " & KUL.tfrm & "g_stok"
        KOMUT = KOMUT & " WHERE(a_user = " & KUL.KOD & ")"
        SQL_KOS(KOMUT)
        KOMUT = ""
        KOMUT = "SELECT a_id, a_kod, a_adi"
        KOMUT = KOMUT & " FROM " & KUL.tfrm & "stok"
        ' a_id <> 0 keeps stock id 0 out of the candidate list.
        KOMUT = KOMUT & " WHERE a_id <> 0 "
        KOMUT = KOMUT & S_GRUP1 & " " & S_GRUP2 & " " & S_GRUP3 & " " & AMB & " " & S_GRUP4 & " " & S_GRUP5 & " " & S_GRUP6

        ' The selected CbMs1 names are placed into the IN list exactly as X_Secilenler returns
        ' them.
        If CbMs1.X_Secilenler("AD") <> "" Then
            KOMUT = KOMUT + " AND (" & KUL.tfrm & "stok.a_reftip IN(" & CbMs1.X_Secilenler("AD") & "))"
        End If
        KOMUT = KOMUT & " ORDER BY a_id"
        VERI = SQL_TABLO(KOMUT)
        If VERI.Rows.Count > 0 Then
            ' Each candidate item gets its own movement query, so run time grows with the number
            ' of stock items that pass the filters.
            For I = 0 To VERI.Rows.Count - 1
                KOMUT = ""
                KOMUT = "SELECT a_gc, a_tur, a_id, a_sira, a_stok_id, a_tarih, a_ambar_id"
                KOMUT = KOMUT & " FROM " & KUL.tper & "stkhdet"
                KOMUT = KOMUT & " WHERE (a_gc = N'C') " & FAT
                ' The movement date range uses the date controls' TarihUk values. The final
                ' creation-date check below converts the raw text with TR2UK instead.
                KOMUT = KOMUT & " AND (a_tarih BETWEEN N'" & Replace(TbTarih1.TarihUk, "'", "''") & "' AND N'" & Replace(TbTarih2.TarihUk, "'", "''") & "') AND (a_stok_id = " & NULN(VERI, I, "a_id") & ")" & def
                ' With branches selected, movements in those branches or with no branch count as
                ' sales. With none selected, only movements with a NULL branch count.
                If CbM_Sube.X_Secilenler("ID") <> "" Then
                    KOMUT = KOMUT + " AND (" & KUL.tper & "stkhdet.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhdet.a_sube_id IS NULL )"
                Else
                    KOMUT = KOMUT + " AND (" & KUL.tper & "stkhdet.a_sube_id IS NULL)"
                End If
                VERIK = SQL_TABLO(KOMUT)
                ' Any matching outgoing row means the item moved in the period, so it is skipped
                ' and not written to g_stok.
                If VERIK.Rows.Count > 0 Then
                    Continue For
                End If

                KOMUT = ""
                KOMUT = "INSERT INTO " & KUL.tfrm & "g_stok"
                KOMUT = KOMUT & " (a_user, a_id, a_kod, a_adi)"
                KOMUT = KOMUT & " VALUES (" & KUL.KOD & "," & NULN(VERI, I, "a_id") & ", N'" & Replace(NULA(VERI, I, "a_kod"), "'", "''") & "', N'" & Replace(NULA(VERI, I, "a_adi"), "'", "''") & "')"
                SQL_KOS(KOMUT)
            Next
        End If
        KOMUT = ""
        ' Reads the unsold list back through g_stok joined to stok on a_id, so each report row
        ' carries the full stock card.
        KOMUT = "SELECT GS.a_id, S.a_kod, S.a_adi, S.a_aadi, S.a_birim, S.a_tur, S.a_ekod, S.a_eadi, S.a_okod, S.a_barkod, S.a_1birim, S.a_1brmcar, S.a_2birim, S.a_2brmcar, S.a_alkdvor, "
        KOMUT = KOMUT & " S.a_sakdvor, S.a_aisk, S.a_sisk, S.a_acik, S.a_giren, S.a_cikan, S.a_kalan, S.a_afiyat, S.a_sfiyat, S.a_flkul, S.a_afliste, S.a_sfliste, S.a_cuser, S.a_cdate, S.a_ctime, "
        KOMUT = KOMUT & " S.a_muser, S.a_mdate, S.a_mtime, S.a_bloke, S.a_grup1, S.a_grup2, S.a_grup3, S.a_aon, S.a_son, S.a_afkurid, S.a_sfkurid, S.a_fcarp, S.a_yazar, S.a_yayinevi, "
        KOMUT = KOMUT & " S.a_malim, S.a_muretim_giris, S.a_malim_iade, S.a_mdiger_giris, S.a_malim_indirim, S.a_msatis, S.a_msarf, S.a_mfire, S.a_msatis_iade, S.a_msatis_indirim, "
        KOMUT = KOMUT & " S.a_mdiger_cikis, S.a_otvid, S.a_kresim, S.a_bresim, S.a_ofiyat1, S.a_ofiyat2, S.a_ofiyat3, S.a_ofiyat4, S.a_ofiyat5, S.a_ofiyat6, S.a_ofkurid1, S.a_ofkurid2, "
        KOMUT = KOMUT & " S.a_ofkurid3, S.a_ofkurid4, S.a_ofkurid5, S.a_ofkurid6, S.a_puan, S.a_tplu, S.a_ykasa, S.a_bartip, S.a_marka, S.a_model, S.a_raf, S.a_grup4, S.a_grup5, S.a_grup6, "
        KOMUT = KOMUT & " S.a_intpfiyat, S.a_intvfiyat, S.a_akpas, S.a_pesfkurid, S.a_vadfkurid, S.a_mailkgilkc, S.a_mailkgilkctar, S.a_masongilkc, S.a_masongilkctar, S.a_mayuragort, "
        KOMUT = KOMUT & " S.a_mayuragorttar, S.a_1brmbar, S.a_1brmfiy, S.a_1brmkurid, S.a_2brmbar, S.a_2brmfiy, S.a_2brmkurid, S.a_oivy, S.a_mauretim, S.a_mauretimtar, S.a_xen, "
        KOMUT = KOMUT & " S.a_xboy, S.a_xyuk, S.a_xagir, S.a_xrenk, S.a_xursur,    S.a_maagort,   S.a_maagorttar,"
        ' Firm name, both raw date texts and the selected depot names are added as constant
        ' columns for the report header. The depot name list has its commas replaced with dashes.
        KOMUT = KOMUT & " N'" & Replace(KUL.FIRAD, "'", "''") & "' as firma, N'" & Replace(TbTarih1.TextBox1.Text, "'", "''") & "' as btar, N'" & Replace(TbTarih2.TextBox1.Text, "'", "''") & "' as star, N'" & TIRNAK_TEM(CbM_Depo.X_Secilenler("AD")).Replace(",", "-") & "' as depo"
        KOMUT = KOMUT & " FROM         "
        KOMUT = KOMUT & " " & KUL.tfrm & "g_stok AS GS INNER JOIN"
        KOMUT = KOMUT & " " & KUL.tfrm & "stok AS S ON GS.a_id = S.a_id"
        ' Only items whose card was created before the start date are reported. Items created
        ' during the period drop out even though they have no sales.
        KOMUT = KOMUT & " WHERE S.a_cdate < N'" & Replace(TTAR.TR2UK(TbTarih1.TextBox1.Text), "'", "''") & "'"
        VERI = SQL_TABLO(KOMUT, "VERI", True, True, True)
        Dim F1 As New FR_Goster
        F1.R_TUR = "DATA"
        F1.R_DOSYA = "r_satilmayan.frx"
        F1.R_VERI = VERI
        F1.R_SQL = ""
        F1.MdiParent = genel.F_ANA
        F1.Show()
        TbTarih1.Focus()
    End Sub

    ''' <summary>
    ''' Lists outgoing movement lines in the date and time window, with header, stock, author and
    ''' publisher fields, ordered by date and then the chosen key.
    ''' </summary>
    Public Sub satmalgrp()
        Dim VERI As New DataTable
        Dim KOMUT As String = ""
        Dim EK_3 As String
        Dim FAT As String = ""
        Dim AMB As String = ""
        Dim S_GRUP1 As String = ""
        Dim S_GRUP2 As String = ""
        Dim S_GRUP3 As String = ""
        Dim S_GRUP4 As String = ""
        Dim S_GRUP5 As String = ""
        Dim S_GRUP6 As String = ""
        Dim SIRALA As String = ""
        EK_3 = CbM_Belge.X_Secilenler("ID")
        If EK_3 = "" Then
            FAT = " AND ("
            FAT = FAT & "dbo." & KUL.tper & "stkhdet.a_fattur IN( " & SatisFatGetir() & "))"
        Else
            FAT = " AND (dbo." & KUL.tper & "stkhdet.a_fattur IN( " & EK_3 & "))"
        End If
        AMB = ""
        ' Unlike satilmayan, the depot filter here is appended straight to the main query's WHERE
        ' clause.
        If CbM_Depo.X_Secilenler("ID") <> "" Then
            AMB = "  AND (" & KUL.tper & "stkhdet.a_ambar_id IN( " & CbM_Depo.X_Secilenler("ID") & "))"
        Else
            AMB = " "
        End If
        If SGruplar1.G1.Text = XL_Tumu Then S_GRUP1 = "" Else S_GRUP1 = " AND (" & KUL.tfrm & "stok.a_grup1 =N'" & Replace(Trim(SGruplar1.G1.Text), "'", "''") & "')"
        If SGruplar1.G2.Text = XL_Tumu Then S_GRUP2 = "" Else S_GRUP2 = " AND (" & KUL.tfrm & "stok.a_grup2 =N'" & Replace(Trim(SGruplar1.G2.Text), "'", "''") & "')"
        If SGruplar1.G3.Text = XL_Tumu Then S_GRUP3 = "" Else S_GRUP3 = " AND (" & KUL.tfrm & "stok.a_grup3 =N'" & Replace(Trim(SGruplar1.G3.Text), "'", "''") & "')"
        If SGruplar1.G4.Text = XL_Tumu Then S_GRUP4 = "" Else S_GRUP4 = " AND (" & KUL.tfrm & "stok.a_grup4 =N'" & Replace(Trim(SGruplar1.G4.Text), "'", "''") & "')"
        If TextBox8.Text <> "" Then S_GRUP5 = " AND (" & KUL.tfrm & "stok.a_grup5 =N'" & Replace(TextBox8.Text, "'", "''") & "')" Else S_GRUP5 = ""
        If TextBox9.Text <> "" Then S_GRUP6 = " AND (" & KUL.tfrm & "stok.a_grup6 =N'" & Replace(TextBox9.Text, "'", "''") & "')" Else S_GRUP6 = ""
        Call FARE(Me)
        KOMUT = ""
        ' TOP 10000000 caps the result size. Columns are qualified with the KUL.tper and KUL.tfrm
        ' table prefixes because several joined tables share names like a_id and a_adi.
        KOMUT = KOMUT & "SELECT TOP 10000000 " & KUL.tper & "stkhdet.a_gc, " & KUL.tper & "stkhdet.a_tur, " & KUL.tper & "stkhdet.a_tarih, " & KUL.tper & "stkhdet.a_ambar_id, " & KUL.tfrm & "stok.a_kod, "
        KOMUT = KOMUT & " " & KUL.tfrm & "stok.a_adi, " & KUL.tper & "stkhdet.a_mik, " & KUL.tfrm & "stok.a_birim, " & KUL.tper & "stkhdet.a_brmfiy, " & KUL.tper & "stkhdet.a_kdv, "
        KOMUT = KOMUT & " " & KUL.tper & "stkhdet.a_isk, " & KUL.tper & "stkhdet.a_tutar, " & KUL.tfrm & "yayinevi.a_adi AS yayinevi, " & KUL.tfrm & "yazar.a_adi AS yazar, "
        KOMUT = KOMUT & " " & KUL.tper & "stkhmas.a_cdate, " & KUL.tper & "stkhmas.a_ctime,"
        KOMUT = KOMUT & " " & KUL.tper & "stkhmas.a_ka, " & KUL.tper & "stkhmas.a_fattur, " & KUL.tper & "stkhmas.a_katur, "
        KOMUT = KOMUT & " " & KUL.tper & "stkhmas.a_kayer, " & KUL.tper & "stkhmas.a_ciktur,dbo." & KUL.tfrm & "stok.a_kalan AS gentop, "
        KOMUT = KOMUT & " " & KUL.tfrm & "stok.a_grup1, "
        KOMUT = KOMUT & " " & KUL.tfrm & "stok.a_grup2, "
        KOMUT = KOMUT & " " & KUL.tfrm & "stok.a_grup3  "
        ' The deptop column refers to stokdeg, so it must be added under the same condition as the
        ' stokdeg join below. Otherwise the query would name a table it never joins.
        If CbM_Depo.X_Secilenler("ID") <> "" Then
            KOMUT = KOMUT & ", dbo." & KUL.tfrm & "stokdeg.a_kalan AS deptop"
        End If
        KOMUT = KOMUT & " FROM " & KUL.tper & "stkhdet INNER JOIN"
        ' Detail lines are matched to their header on a_gc, a_tur and a_id together.
        KOMUT = KOMUT & " " & KUL.tper & "stkhmas ON " & KUL.tper & "stkhdet.a_gc = " & KUL.tper & "stkhmas.a_gc AND " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "stkhmas.a_tur AND "
        KOMUT = KOMUT & " " & KUL.tper & "stkhdet.a_id = " & KUL.tper & "stkhmas.a_id INNER JOIN"
        KOMUT = KOMUT & " " & KUL.tfrm & "stok ON " & KUL.tper & "stkhdet.a_stok_id = " & KUL.tfrm & "stok.a_id "

        If CbM_Depo.X_Secilenler("ID") <> "" Then
            ' The stokdeg row is matched on both stock id and the line's depot, so deptop is the
            ' remaining quantity in that line's own depot.
            KOMUT = KOMUT & " INNER JOIN dbo." & KUL.tfrm & "stokdeg ON dbo." & KUL.tfrm & "stok.a_id = dbo." & KUL.tfrm & "stokdeg.a_id AND dbo." & KUL.tper & "stkhdet.a_ambar_id = dbo." & KUL.tfrm & "stokdeg.a_ambid"
        End If

        ' Outer joins keep lines whose stock has no author or publisher, leaving those name
        ' columns NULL.
        KOMUT = KOMUT & " LEFT OUTER JOIN " & KUL.tfrm & "yazar ON " & KUL.tfrm & "stok.a_yazar = " & KUL.tfrm & "yazar.a_id "
        KOMUT = KOMUT & " LEFT OUTER JOIN " & KUL.tfrm & "yayinevi ON " & KUL.tfrm & "stok.a_yayinevi = " & KUL.tfrm & "yayinevi.a_id"
        KOMUT = KOMUT & " WHERE (" & KUL.tper & "stkhdet.a_tarih BETWEEN N'" & Replace(TTAR.TR2UK(TbTarih1.TextBox1.Text), "'", "''") & "' and N'" & Replace(TTAR.TR2UK(TbTarih2.TextBox1.Text), "'", "''") & "')" & S_GRUP1 & " " & S_GRUP2 & " " & S_GRUP3 & " " & S_GRUP4 & " " & S_GRUP5 & " " & S_GRUP6 & " "

        ' The time window is compared against the header's a_ctime using the raw text of the two
        ' time boxes.
        KOMUT = KOMUT & "  AND (" & KUL.tper & "stkhmas.a_ctime BETWEEN N'" & Replace(Stextbox1.TextBox1.Text, "'", "''") & "' and N'" & Replace(Stextbox2.TextBox1.Text, "'", "''") & "')"
        KOMUT = KOMUT & "  AND (" & KUL.tper & "stkhdet.a_gc = N'C')"
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            ' Same branch rule as satilmayan, applied to the header's a_sube_id instead of the
            ' detail line's.
            KOMUT = KOMUT + " AND (" & KUL.tper & "stkhmas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhmas.a_sube_id IS NULL )"
        Else
            KOMUT = KOMUT + " AND (" & KUL.tper & "stkhmas.a_sube_id IS NULL)"
        End If

        KOMUT = KOMUT & AMB & FAT
        If CbMs1.X_Secilenler("AD") <> "" Then
            KOMUT = KOMUT + " AND (" & KUL.tfrm & "stok.a_reftip IN(" & CbMs1.X_Secilenler("AD") & "))"
        End If
        ' Sort labels are compared through Sozlukde_Bul with L_LISAN, so the match holds in
        ' whichever language the combo is shown. Date always stays the first sort key.
        If ComboBox2.Text = Sozlukde_Bul("Stok Koduna Göre", L_LISAN) Then
            SIRALA = KUL.tfrm & "stok.a_kod"
        End If

        If ComboBox2.Text = Sozlukde_Bul("Stok Adına Göre", L_LISAN) Then
            SIRALA = KUL.tfrm & "stok.a_adi"
        End If

        If ComboBox2.Text = Sozlukde_Bul("Stok Barkoduna Göre", L_LISAN) Then
            SIRALA = KUL.tfrm & "stok.a_barkod"
        End If

        If ComboBox2.Text = Sozlukde_Bul("Eser Sahibi", L_LISAN) Then
            SIRALA = KUL.tfrm & "yazar.a_adi"
        End If
        If ComboBox2.Text = Sozlukde_Bul("Yayınlayan", L_LISAN) Then
            SIRALA = KUL.tfrm & "yayinevi.a_adi"
        End If
        If ComboBox2.Text = Sozlukde_Bul("Saat", L_LISAN) Then
            SIRALA = KUL.tper & "stkhmas.a_ctime"
        End If
        KOMUT = KOMUT & " ORDER BY " & KUL.tper & "stkhdet.a_tarih," & SIRALA
        VERI = SQL_TABLO(KOMUT, "VERI", True, True, True)
        Dim F1 As New FR_Goster
        F1.R_TUR = "DATA"
        F1.R_DOSYA = "r_satliste2.frx"
        F1.R_VERI = VERI
        F1.R_SQL = ""
        F1.MdiParent = genel.F_ANA
        F1.Show()
        ' The FARE(Me, 0) call comes after the report window is shown, at the end of the run.
        Call FARE(Me, 0)
        TbTarih1.Focus()
    End Sub

End Class
