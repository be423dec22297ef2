' Baslik_Liste turns the form's filter controls into one SQL statement, runs it through SQL_TABLO,
' and can then filter the rows in memory by open or closed status. It hands the resulting table
' both to a new FR_Goster report window and to the DGV1 grid. The SELECT joins each stkhmas header
' to its account, branch, currency and creating user, plus three derived tables: installment
' counts, hk_veri values and summed faturakapat amounts. Every filter clause after the date and
' time group in WHERE starts with AND, so the order of appends does not change the result. If an
' enabled type list has nothing checked, the method warns and exits before any query runs.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports eyaz

Partial Public Class rapor_fatura
    Inherits Form


    Sub Baslik_Liste()

        ' Holds the OR-ed list of a_tur conditions built from the checked entries of ListBox1 and
        ' ListBox2.
        Dim TUR_SQL As String = ""
        ' Holds the hk_veri conditions for one list at a time; it is reset before each list's
        ' pass.
        Dim HARITA_SQL As String = ""
        ' Shared loop index for every list and column loop below.
        Dim KAYIT As Int32 = 0
        ' The a_tur value parsed from the current checked list entry during the hk_veri pass.
        Dim TUR As Int64 = 0
        Dim TAKSIT_STR As String = ""
        ' Receives the query result; it may later be replaced by the filtered VERI_TABLO2.
        Dim VERI_TABLO As New DataTable
        ' Gets the same column names and types as VERI_TABLO, so ItemArray copies line up by
        ' position.
        Dim VERI_TABLO2 As New DataTable
        Dim SQ_ACIK As String = ""
        Dim S_ML_ID As String = ""
        Dim secilenler As String = ""

        S_ML_ID = CbMs2.X_Secilenler("ID")
        secilenler = CbM_Depo.X_Secilenler("AD")
        secilenler = secilenler.Replace("'", "")
        secilenler = secilenler.Replace(",", " -")

            '------------------------

            SQ_ACIK = SQ_ACIK & "SELECT "

            SQ_ACIK = SQ_ACIK & " CARI.a_kod AS C_KOD,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_adi AS C_ADI,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_aadi AS C_AADI,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_ilgili AS C_ILGILI,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_unvan1 AS C_UNVAN1,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_unvan2 AS C_UNVAN2,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_fadres1 AS C_FATADRES1,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_fadres2 AS C_FATADRES2,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_fadres3 AS C_FATADRES3,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_ftel AS C_FTEL,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_ffax AS C_FFAX,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_fgsm AS C_FGSM,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_fsehir AS C_FSEHIR,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_femail AS C_FMAIL,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_fweb AS C_FWEB,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_fpkod AS C_FPKOD,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_fulke AS C_FULKE,  "

            SQ_ACIK = SQ_ACIK & " CARI.a_sadres1 AS C_SKADRES1,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_sadres2 AS C_SKADRES2,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_sadres3 AS C_SKADRES3,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_stel AS C_STEL,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_sfax AS C_SFAX,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_sgsm AS C_SGSM,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_ssehir AS C_SSEHIR,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_semail AS C_SEMAIL,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_sweb AS C_SWEB,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_spkod AS C_SPKOD,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_sulke AS C_SULKE,  "

            SQ_ACIK = SQ_ACIK & " CARI.a_vn AS C_VERGINO,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_vd AS C_VERGIDA,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_abakiye AS C_ALBAKIYE,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_bbakiye AS C_SATBAKIYE,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_bakiye AS C_BAKIYE,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_bakiyetur AS C_BAKIYETUR,  "
            SQ_ACIK = SQ_ACIK & " CARI.a_id AS C_ID ,              "


            SQ_ACIK = SQ_ACIK & " SHM.a_kod AS F_ISLNO,  "
            SQ_ACIK = SQ_ACIK & " SHM.a_bno AS F_BELNO,  "
            SQ_ACIK = SQ_ACIK & " SHM.a_tarih AS F_TARIH,  "
            SQ_ACIK = SQ_ACIK & " SHM.a_vadetarihi AS F_VTARIH,  "
            SQ_ACIK = SQ_ACIK & " SHM.a_irsaliyetar AS F_ITARIH,  "


            SQ_ACIK = SQ_ACIK & " SHM.a_ka AS F_AcKa,  "


            SQ_ACIK = SQ_ACIK & " SHM.a_ack AS F_ACIKLAMA,  "

            SQ_ACIK = SQ_ACIK & " SHM.a_isktop AS F_ISKTOPLAM,  "

            SQ_ACIK = SQ_ACIK & " SHM.a_kdvtop AS F_KDVTOPLAM,  "
            SQ_ACIK = SQ_ACIK & " SHM.a_otvtop AS F_OTVTOPLAM,  "
            SQ_ACIK = SQ_ACIK & " SHM.a_tuttop AS F_TUTTOPLAM,  "
            SQ_ACIK = SQ_ACIK & " SHM.a_kdvtevora AS F_TEVKIFAT, "
            SQ_ACIK = SQ_ACIK & " SHM.a_fcari AS FatCari, "

            SQ_ACIK = SQ_ACIK & " SHM.a_fadres1 AS FatCariAdres1,  "

            SQ_ACIK = SQ_ACIK & " SHM.a_fadres2 AS FatCariAdres2, "
            SQ_ACIK = SQ_ACIK & " SHM.a_fvno AS FatCariVN, "
            SQ_ACIK = SQ_ACIK & " SHM.a_fvda AS FatCariVD,"

            SQ_ACIK = SQ_ACIK & " tbl_doviz.a_kod as a_dovkod , "
            SQ_ACIK = SQ_ACIK & " ISNULL (Kapama.a_tahtut,0) as TahsilatTutar,"


            ' These literal columns repeat the filter inputs on every row so the report can print
            ' them. Quotes are doubled to keep each value inside its N'...' literal.
            SQ_ACIK = SQ_ACIK & " N'" & TbTarih1.TextBox1.Text.Replace("'", "''") & "' AS RF_Btar , "
            SQ_ACIK = SQ_ACIK & " N'" & TbTarih2.TextBox1.Text.Replace("'", "''") & "' AS RF_Star , "
            ' Only the first 200 characters of the combo text are used as the label. K_Combo later
            ' reads its numeric id from position 200 onward.
            SQ_ACIK = SQ_ACIK & " N'" & Trim(Mid(T_Combo.Text, 1, 200)).Replace("'", "''") & "' AS RF_Htur , "
            SQ_ACIK = SQ_ACIK & " N'" & Trim(Mid(K_Combo.Text, 1, 200)).Replace("'", "''") & "' AS RF_Kullanici , "
            SQ_ACIK = SQ_ACIK & " N'" & Trim(Mid(P_Combo.Text, 1, 200)).Replace("'", "''") & "' AS RF_Personel , "
            SQ_ACIK = SQ_ACIK & " N'" & ComboBox6.Text.Replace("'", "''") & "' AS RF_AcKap , "
            SQ_ACIK = SQ_ACIK & " N'" & Tmetin1.Metin.Text.Replace("'", "''") & "' AS RF_Bas_Car , "
            SQ_ACIK = SQ_ACIK & " N'" & Tmetin2.Metin.Text.Replace("'", "''") & "' AS RF_Son_Car , "
            SQ_ACIK = SQ_ACIK & " N'" & Trim(Mid(O_Combo.Text, 1, 200)).Replace("'", "''") & "' AS RF_Plan  ,"

            SQ_ACIK = SQ_ACIK & " Sube.a_adi as a_sube_adi,"

            ' a_cdate and a_ctime are joined with a space into one creation timestamp string.
            SQ_ACIK = SQ_ACIK & " tbl_user.a_adi as KullaniciAdi , SHM.a_cdate +' '+ SHM.a_ctime as KayitTarih "


            ' KUL.tper and KUL.tfrm are prefixes put before table names. stkhmas, takdet and
            ' faturakapat take tper, cari, sube and hk_veri take tfrm, and tbl_doviz and tbl_user
            ' take none.
            SQ_ACIK = SQ_ACIK & " FROM " & KUL.tper & "stkhmas AS SHM "

            ' The INNER JOIN drops headers whose a_cari_id has no account row, while all other
            ' joins keep the header.
            SQ_ACIK = SQ_ACIK & " INNER JOIN " & KUL.tfrm & "cari AS CARI ON SHM.a_cari_id = CARI.a_id "

            SQ_ACIK = SQ_ACIK & " LEFT OUTER JOIN " & KUL.tfrm & "sube AS Sube ON Sube.a_id = SHM.a_sube_id "


            SQ_ACIK = SQ_ACIK & " LEFT OUTER JOIN "
            ' Counts takdet rows per header on (a_tur, a_id). Because of the LEFT join,
            ' COUNT(TDET.a_sira) is 0 for a header with no installments, which the O_Combo filter
            ' depends on.
            SQ_ACIK = SQ_ACIK & " (SELECT G_SHM.a_tur, G_SHM.a_id, COUNT(TDET.a_sira) AS adet "
            SQ_ACIK = SQ_ACIK & " FROM " & KUL.tper & "stkhmas AS G_SHM LEFT OUTER JOIN "
            SQ_ACIK = SQ_ACIK & " " & KUL.tper & "takdet AS TDET ON G_SHM.a_tur = TDET.a_tur AND G_SHM.a_id = TDET.a_id "
            SQ_ACIK = SQ_ACIK & " GROUP BY G_SHM.a_tur, G_SHM.a_id) AS Taksitler ON SHM.a_tur = Taksitler.a_tur AND SHM.a_id = Taksitler.a_id "


            SQ_ACIK = SQ_ACIK & " LEFT OUTER JOIN "
            ' Brings the five hk_sira values of each header. Headers without an hk_veri row get
            ' NULLs and fail every hk equality test added later.
            SQ_ACIK = SQ_ACIK & " (SELECT     HOK_SHM.a_tur, HOK_SHM.a_id, HOK_VER.a_hk1_sira, HOK_VER.a_hk2_sira, HOK_VER.a_hk3_sira, HOK_VER.a_hk4_sira, HOK_VER.a_hk5_sira "
            SQ_ACIK = SQ_ACIK & " FROM  " & KUL.tper & "stkhmas AS HOK_SHM LEFT OUTER JOIN "
            SQ_ACIK = SQ_ACIK & " " & KUL.tfrm & "hk_veri AS HOK_VER ON HOK_SHM.a_tur = HOK_VER.a_tur AND HOK_SHM.a_id = HOK_VER.a_id"
            SQ_ACIK = SQ_ACIK & " ) AS HOK ON SHM.a_tur = HOK.a_tur AND SHM.a_id = HOK.a_id "

            SQ_ACIK = SQ_ACIK & " LEFT OUTER JOIN tbl_doviz ON SHM.a_did = tbl_doviz.a_id"
            SQ_ACIK = SQ_ACIK & " LEFT OUTER JOIN tbl_user ON SHM.a_cuser = tbl_user.a_id "


            SQ_ACIK = SQ_ACIK & " LEFT OUTER JOIN "
            SQ_ACIK = SQ_ACIK & " ("
            ' Sums faturakapat amounts per (a_ftur, a_fid) so each header gets one collected total
            ' instead of one row per closing entry.
            SQ_ACIK = SQ_ACIK & " SELECT a_ftur, a_fid, SUM(a_tutar) AS a_tahtut"
            SQ_ACIK = SQ_ACIK & " FROM " & KUL.tper & "faturakapat"
            SQ_ACIK = SQ_ACIK & " GROUP BY a_ftur, a_fid"
            SQ_ACIK = SQ_ACIK & " ) AS kapama ON SHM.a_tur = kapama.a_ftur AND SHM.a_id = kapama.a_fid "


            ' Opens WHERE with the date range from TarihUk() and a string comparison of a_ctime
            ' between the two time boxes. The grouping parentheses keep the later AND clauses
            ' outside this group.
            SQ_ACIK = SQ_ACIK & " Where (SHM.a_tarih  Between N'" & TbTarih1.TarihUk() & "' AND N'" & TbTarih2.TarihUk() & "' AND SHM.a_ctime Between'" & TbSaat1.TextBox1.Text.Replace("'", "''") & "' AND '" & TbSaat2.TextBox1.Text.Replace("'", "''") & "')"

            ' With branches selected, rows from those branches and rows with no branch pass. With
            ' none selected, only rows with no branch pass.
            If CbM_Sube.X_Secilenler("ID") <> "" Then
                SQ_ACIK = SQ_ACIK & " AND (SHM.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR SHM.a_sube_id IS NULL )"
            Else
                SQ_ACIK = SQ_ACIK & " AND (SHM.a_sube_id IS NULL)"
            End If

            ' A SelectedValue that Val reads as 0 means no a_fattur filter.
            If Val(ComboBox9.SelectedValue) <> 0 Then
                SQ_ACIK = SQ_ACIK & " AND (SHM.a_fattur = " & Val(ComboBox9.SelectedValue) & ")"
            End If


            ' The installment filter compares the combo text with what Sozlukde_Bul returns for
            ' each key in L_LISAN. Text matching neither key adds nothing.
            If O_Combo.Text <> eyaz.XL_Tumu Then
                Select Case O_Combo.Text
                    Case eyaz.Sozlukde_Bul("Olanlar", eyaz.L_LISAN)
                        SQ_ACIK = SQ_ACIK & " AND (Taksitler.adet <> 0)"
                    Case eyaz.Sozlukde_Bul("Olmayanlar", eyaz.L_LISAN)
                        SQ_ACIK = SQ_ACIK & " AND (Taksitler.adet = 0)"
                End Select
            End If


            If K_Combo.Text <> eyaz.Sozlukde_Bul("Tüm Kullanıcılar", eyaz.L_LISAN) Then
                ' The user id is taken from character 200 to the end of the combo text, trimmed
                ' and read with Val.
                SQ_ACIK = SQ_ACIK & " AND (SHM.a_cuser = " & Val(Trim(Mid(K_Combo.Text, 200, Len(K_Combo.Text)))) & ")"
            End If

            ' The account code range is applied only when both ends are filled in; a single filled
            ' end is ignored.
            If Tmetin1.Metin.Text <> "" And Tmetin2.Metin.Text <> "" Then
                SQ_ACIK = SQ_ACIK & " AND (CARI.a_kod Between N'" & Tmetin1.Metin.Text.Replace("'", "''") & "' AND N'" & Tmetin2.Metin.Text.Replace("'", "''") & "')"
            End If
            ' Each non-empty G1..G4 text requires an exact match on the matching a_ogrup column of
            ' the account.
            If G1.Text <> "" Then
                SQ_ACIK = SQ_ACIK & " AND CARI.a_ogrup1 = N'" & G1.Text.Replace("'", "''") & "'"
            End If
            If G2.Text <> "" Then
                SQ_ACIK = SQ_ACIK & " AND CARI.a_ogrup2 = N'" & G2.Text.Replace("'", "''") & "'"
            End If
            If G3.Text <> "" Then
                SQ_ACIK = SQ_ACIK & " AND CARI.a_ogrup3 = N'" & G3.Text.Replace("'", "''") & "'"
            End If
            If G4.Text <> "" Then
                SQ_ACIK = SQ_ACIK & " AND CARI.a_ogrup4 = N'" & G4.Text.Replace("'", "''") & "'"
            End If
            '-----------------------------------

            TUR_SQL = ""
            ' Each checked entry is selected in turn so GetItemText(SelectedItem) returns its
            ' text. Val reads its leading number, so text starting "12 " gives 12. This leaves the
            ' last checked entry selected.
            If ListBox1.Enabled = True Then
                For KAYIT = 0 To ListBox1.Items.Count - 1
                    If ListBox1.GetItemChecked(KAYIT) = True Then
                        ListBox1.SelectedIndex = KAYIT
                        If TUR_SQL = "" Then
                            ' With types 1 and 3 checked, this builds " SHM.a_tur = 1 OR SHM.a_tur
                            ' = 3", and the parentheses below wrap it as one group.
                            TUR_SQL = " SHM.a_tur = " & Val(ListBox1.GetItemText(ListBox1.SelectedItem).ToString) & ""
                        Else
                            TUR_SQL = TUR_SQL & " OR SHM.a_tur = " & Val(ListBox1.GetItemText(ListBox1.SelectedItem).ToString) & ""
                        End If
                    End If
                Next
                ' Reached only when this list contributed no type, so the user is warned and the
                ' query is not built.
                If TUR_SQL = "" Then
                    SORU("Uyarı", "Lütfen Satış Türü Seçiniz", "T")
                    ListBox1.Focus()
                    Exit Sub
                Else
                    TUR_SQL = "(" & TUR_SQL & ")"
                End If
            End If

            ' If ListBox1 already filled TUR_SQL, entries here are OR-ed onto its parenthesized
            ' text. The warning then does not fire even if nothing is checked in this list.
            If ListBox2.Enabled = True Then
                For KAYIT = 0 To ListBox2.Items.Count - 1
                    If ListBox2.GetItemChecked(KAYIT) = True Then
                        ListBox2.SelectedIndex = KAYIT
                        If TUR_SQL = "" Then
                            TUR_SQL = " SHM.a_tur = " & Val(ListBox2.GetItemText(ListBox2.SelectedItem).ToString) & ""
                        Else
                            TUR_SQL = TUR_SQL & " OR SHM.a_tur = " & Val(ListBox2.GetItemText(ListBox2.SelectedItem).ToString) & ""
                        End If
                    End If
                Next
                If TUR_SQL = "" Then
                    SORU("Uyarı", "Lütfen Alış Türü Seçiniz", "T")
                    ListBox2.Focus()
                    Exit Sub
                Else
                    TUR_SQL = "(" & TUR_SQL & ")"
                End If
            End If


            ' Adds the type group to WHERE; the OR inside is kept apart from the other AND clauses
            ' by the parentheses added above.
            SQ_ACIK = SQ_ACIK & " AND " & TUR_SQL & " "
            HARITA_SQL = ""

            ' The hk_veri filter runs only when CheckBox1 is on, and builds one AND group per
            ' enabled type list.
            If CheckBox1.Checked = True Then
                '-----------------

                HARITA_SQL = ""
                If ListBox1.Enabled = True Then
                    For KAYIT = 0 To ListBox1.Items.Count - 1
                        If ListBox1.GetItemChecked(KAYIT) = True Then
                            ListBox1.SelectedIndex = KAYIT
                            TUR = Val(ListBox1.GetItemText(ListBox1.SelectedItem).ToString)
                            ' A condition is added for each of OK1..OK5 at FL(KAYIT) that is not
                            ' XL_Tumu, taking its value from ComboBox1..ComboBox5.
                            If FL(KAYIT).OK1 <> eyaz.XL_Tumu Then
                                If HARITA_SQL = "" Then
                                    HARITA_SQL = " (HOK.a_tur = " & TUR & ") AND (HOK.a_hk1_sira = " & ComboBox1.SelectedValue & ") "
                                Else
                                    ' SQL binds AND tighter than OR, so each "(a_tur) AND (hk)"
                                    ' pair stays together. For type 1 with hk1 and hk3 set, a
                                    ' header matches if it is type 1 and either hk1 or hk3 equals
                                    ' its combo value.
                                    HARITA_SQL = HARITA_SQL & " OR (HOK.a_tur = " & TUR & ") AND (HOK.a_hk1_sira = " & ComboBox1.SelectedValue & ") "
                                End If
                            End If
                            If FL(KAYIT).OK2 <> eyaz.XL_Tumu Then
                                If HARITA_SQL = "" Then
                                    HARITA_SQL = " (HOK.a_tur = " & TUR & ") AND (HOK.a_hk2_sira = " & ComboBox2.SelectedValue & ") "
                                Else
                                    HARITA_SQL = HARITA_SQL & " OR (HOK.a_tur = " & TUR & ") AND (HOK.a_hk2_sira = " & ComboBox2.SelectedValue & ") "
                                End If
                            End If
                            If FL(KAYIT).OK3 <> eyaz.XL_Tumu Then
                                If HARITA_SQL = "" Then
                                    HARITA_SQL = " (HOK.a_tur = " & TUR & ") AND (HOK.a_hk3_sira = " & ComboBox3.SelectedValue & ") "
                                Else
                                    HARITA_SQL = HARITA_SQL & " OR (HOK.a_tur = " & TUR & ") AND (HOK.a_hk3_sira = " & ComboBox3.SelectedValue & ") "
                                End If
                            End If
                            If FL(KAYIT).OK4 <> eyaz.XL_Tumu Then
                                If HARITA_SQL = "" Then
                                    HARITA_SQL = " (HOK.a_tur = " & TUR & ") AND (HOK.a_hk4_sira = " & ComboBox4.SelectedValue & ") "
                                Else
                                    HARITA_SQL = HARITA_SQL & " OR (HOK.a_tur = " & TUR & ") AND (HOK.a_hk4_sira = " & ComboBox4.SelectedValue & ") "
                                End If
                            End If
                            If FL(KAYIT).OK5 <> eyaz.XL_Tumu Then
                                If HARITA_SQL = "" Then
                                    HARITA_SQL = " (HOK.a_tur = " & TUR & ") AND (HOK.a_hk5_sira = " & ComboBox5.SelectedValue & ") "
                                Else
                                    HARITA_SQL = HARITA_SQL & " OR (HOK.a_tur = " & TUR & ") AND (HOK.a_hk5_sira = " & ComboBox5.SelectedValue & ") "
                                End If
                            End If
                        End If
                    Next
                End If
                '-----------------
                If HARITA_SQL <> "" Then SQ_ACIK = SQ_ACIK & " AND (" & HARITA_SQL & ") "
                '-----------------

                HARITA_SQL = ""
                If ListBox2.Enabled = True Then
                    For KAYIT = 0 To ListBox2.Items.Count - 1
                        If ListBox2.GetItemChecked(KAYIT) = True Then
                            ListBox2.SelectedIndex = KAYIT
                            TUR = Val(ListBox2.GetItemText(ListBox2.SelectedItem).ToString)
                            ' This pass reads OK1..OK5 from FL at the same index KAYIT used for
                            ' ListBox2, and the same ComboBox1..ComboBox5 values as the ListBox1
                            ' pass.
                            If FL(KAYIT).OK1 <> eyaz.XL_Tumu Then
                                If HARITA_SQL = "" Then
                                    HARITA_SQL = " (HOK.a_tur = " & TUR & ") AND (HOK.a_hk1_sira = " & ComboBox1.SelectedValue & ") "
                                Else
                                    HARITA_SQL = HARITA_SQL & " OR (HOK.a_tur = " & TUR & ") AND (HOK.a_hk1_sira = " & ComboBox1.SelectedValue & ") "
                                End If
                            End If
                            If FL(KAYIT).OK2 <> eyaz.XL_Tumu Then
                                If HARITA_SQL = "" Then
                                    HARITA_SQL = " (HOK.a_tur = " & TUR & ") AND (HOK.a_hk2_sira = " & ComboBox2.SelectedValue & ") "
                                Else
                                    HARITA_SQL = HARITA_SQL & " OR (HOK.a_tur = " & TUR & ") AND (HOK.a_hk2_sira = " & ComboBox2.SelectedValue & ") "
                                End If
                            End If
                            If FL(KAYIT).OK3 <> eyaz.XL_Tumu Then
                                If HARITA_SQL = "" Then
                                    HARITA_SQL = " (HOK.a_tur = " & TUR & ") AND (HOK.a_hk3_sira = " & ComboBox3.SelectedValue & ") "
                                Else
                                    HARITA_SQL = HARITA_SQL & " OR (HOK.a_tur = " & TUR & ") AND (HOK.a_hk3_sira = " & ComboBox3.SelectedValue & ") "
                                End If
                            End If
                            If FL(KAYIT).OK4 <> eyaz.XL_Tumu Then
                                If HARITA_SQL = "" Then
                                    HARITA_SQL = " (HOK.a_tur = " & TUR & ") AND (HOK.a_hk4_sira = " & ComboBox4.SelectedValue & ") "
                                Else
                                    HARITA_SQL = HARITA_SQL & " OR (HOK.a_tur = " & TUR & ") AND (HOK.a_hk4_sira = " & ComboBox4.SelectedValue & ") "
                                End If
                            End If
                            If FL(KAYIT).OK5 <> eyaz.XL_Tumu Then
                                If HARITA_SQL = "" Then
                                    HARITA_SQL = " (HOK.a_tur = " & TUR & ") AND (HOK.a_hk5_sira = " & ComboBox5.SelectedValue & ") "
                                Else
                                    HARITA_SQL = HARITA_SQL & " OR (HOK.a_tur = " & TUR & ") AND (HOK.a_hk5_sira = " & ComboBox5.SelectedValue & ") "
                                End If
                            End If
                        End If
                    Next
                End If
                '-----------------
                If HARITA_SQL <> "" Then SQ_ACIK = SQ_ACIK & " AND (" & HARITA_SQL & ") "
            End If


            If CheckBox3.Checked = True Then
                ' The account filter applies only when CheckBox3 is on and CGrp.SQL_IN returns a
                ' non-empty id list for the IN clause.
                If CGrp.SQL_IN <> "" Then SQ_ACIK = SQ_ACIK & " AND (CARI.a_id IN(" & CGrp.SQL_IN & "))"
            End If

            ' Sorting by date, then type, id and document number puts the list in chronological
            ' order and keeps it stable for the report and grid.
            SQ_ACIK = SQ_ACIK & " ORDER BY SHM.a_tarih, SHM.a_tur, SHM.a_id, SHM.a_bno"


            ' FARE is called with 1 before the query and with 0 after the grid is bound, so the
            ' two calls bracket the slow part.
            FARE(Me, 1)
            VERI_TABLO = SQL_TABLO(SQ_ACIK, "VERI", True, True, True)

            ' The empty copy table gets its columns only when an open or closed filter may be
            ' applied.
            If ComboBox6.Text <> eyaz.XL_Tumu Then
                For KAYIT = 0 To VERI_TABLO.Columns.Count - 1
                    VERI_TABLO2.Columns.Add(VERI_TABLO.Columns(KAYIT).ColumnName, VERI_TABLO.Columns(KAYIT).DataType)
                Next
            End If
            If ComboBox6.Text <> eyaz.XL_Tumu Then
                Select Case ComboBox6.Text
                    ' The status is worked out from the two amounts in memory: a total of 1000
                    ' with 400 collected is open, and with 1000 collected it is closed. Combo text
                    ' matching neither key leaves VERI_TABLO unfiltered.
                    Case eyaz.Sozlukde_Bul("Açık", eyaz.L_LISAN)
                        For Each drow As DataRow In VERI_TABLO.Rows
                            ' TahsilatTutar is forced to 0 by ISNULL in the query, so headers with
                            ' no closing rows count as fully open here.
                            If drow("F_TUTTOPLAM") > drow("TahsilatTutar") Then
                                VERI_TABLO2.Rows.Add(drow.ItemArray)
                            End If
                        Next
                        ' VERI_TABLO now points at the filtered copy, which is what the report and
                        ' the grid receive.
                        VERI_TABLO = VERI_TABLO2
                    Case eyaz.Sozlukde_Bul("Kapalı", eyaz.L_LISAN)
                        For Each drow2 As DataRow In VERI_TABLO.Rows
                            If drow2("F_TUTTOPLAM") <= drow2("TahsilatTutar") Then
                                VERI_TABLO2.Rows.Add(drow2.ItemArray)
                            End If
                        Next
                        VERI_TABLO = VERI_TABLO2
                End Select
            End If

            ' The report window gets the finished table directly through R_VERI, with R_TUR set to
            ' "DATA" and an empty R_SQL. It opens as an MDI child of F_ANA.
            Dim yyy As FR_Goster
            yyy = New FR_Goster
            yyy.R_TUR = "DATA"
            yyy.R_DOSYA = "r_faturabasliste.frx"
            yyy.R_SQL = ""
            yyy.MdiParent = F_ANA
            yyy.R_VERI = VERI_TABLO
            yyy.Show()

            ' The grid is bound to the same DataTable object passed to the report window, so both
            ' show identical rows.
            DGV1.DataSource = VERI_TABLO

            FARE(Me, 0)
            '****************************
            TbTarih1.Focus()

    End Sub

End Class
