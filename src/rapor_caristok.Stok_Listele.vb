' Builds the stock listing shown in XGrid1. Button2_Click first checks through Turler_Secili that
' a movement type is ticked, then deletes the user's tbl_gsmik rows. It then builds one of three
' SQL queries, chosen by the translated ComboBox1 text: plain stock cards, incoming transfers, or
' sales and purchases. The author, publisher, group and attribute filters are repeated in each
' branch. The result is bound to XGrid1 and the row count and totals are written to Label8 to
' Label10.
Imports eyaz.eyazdll4
Imports eyaz.eyazdll
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Partial Public Class rapor_caristok
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With no movement type ticked the a_tur IN list of the reports would be empty: the user is told which list to tick and
    ''' False is given.
    ''' </summary>
    Private Function Turler_Secili() As Boolean
        ' The check applies only when ComboBox1 shows the translated sales text. The purchases
        ' check below works the same way with CbM_Al.
        If ComboBox1.Text = Sozlukde_Bul("Satışlar", L_LISAN) And CbM_Sat.X_Secilenler("ID") = "" Then
            MKUTU("Satış Türleri Seçilmelidir.", "T", "Uyarı")
            CbM_Sat.Focus()
            Return False
        End If
        If ComboBox1.Text = Sozlukde_Bul("Alışlar", L_LISAN) And CbM_Al.X_Secilenler("ID") = "" Then
            MKUTU("Alış Türleri Seçilmelidir.", "T", "Uyarı")
            CbM_Al.Focus()
            Return False
        End If
        ' Stok, Transfer Giriş and any other text reach this line without checking a picker,
        ' because those queries do not read CbM_Sat or CbM_Al.
        Return True
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click


        Dim SQL1 As String = ""
        Dim ds2 As New DataTable
        Dim I As Int64, T_Mikt As Double, T_Tut As Double
        ' The selected attribute IDs are placed as they are inside an IN (...) list further down.
        ' An empty value means no attribute filter is added.
        Dim S_Ozniteliks_Id As String = ""
        'Seçili Nitelikleri Al
        S_Ozniteliks_Id = CbMs7.X_Secilenler("ID")
        ' The guard runs before the DELETE, so a refused listing leaves the user's tbl_gsmik rows
        ' untouched.
        If Not Turler_Secili() Then Exit Sub

        ' Only rows whose a_user matches this user's KUL.KOD are removed. These are the same rows
        ' Button8_Click reads for its printout; other users' rows stay.
        SQL1 = ""
        SQL1 = "DELETE "
        SQL1 += " FROM tbl_gsmik"
        SQL1 = SQL1 & " WHERE a_user = " & Val((KUL.KOD)) & ""
        SQL_KOS(SQL1, False)

        FARE(Me, 1)
        ' The button stays disabled while the query runs and is enabled again at the end of the
        ' method.
        Button2.Enabled = False
        Select Case ComboBox1.Text
            ' Stock card mode reads no movements. The quantity, amount, discount and VAT columns
            ' are constant 0.00 and the customer columns are empty strings. This gives the grid
            ' the same column set as the other modes, and the totals come out as zero.
            Case Sozlukde_Bul("Stok", L_LISAN)
                SQL1 = ""
                SQL1 = "SELECT '' AS Depo_Adi, " & KUL.tfrm & "stok.a_kod AS Stok_Kod, " & KUL.tfrm & "stok.a_adi AS Stok_Adi, " & KUL.tfrm & "stok.a_grup1 AS Stok_Grup, "
                SQL1 = SQL1 & " " & KUL.tfrm & "yazar.a_adi AS Yazar, " & KUL.tfrm & "yayinevi.a_adi AS Yayin, 0.00 AS T_Miktar, 0.00 "
                SQL1 += " AS T_Tutar, 0.00 AS T_Isk, 0.00 AS T_Kdv, "
                SQL1 += " '' AS Cari_Kodu, '' AS Cari_Adi, '' As a_fgsm, "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_id,"
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup2 AS Stok_Grup2, "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup3 AS Stok_Grup3, "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup4 AS Stok_Grup4, "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup5 AS Stok_Grup5, "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup6 AS Stok_Grup6 "
                SQL1 += " FROM "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok LEFT OUTER JOIN"
                SQL1 = SQL1 & " " & KUL.tfrm & "yayinevi ON " & KUL.tfrm & "stok.a_yayinevi = " & KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
                SQL1 = SQL1 & " " & KUL.tfrm & "yazar ON " & KUL.tfrm & "stok.a_yazar = " & KUL.tfrm & "yazar.a_id"
                ' The condition a_id > 0 gives the WHERE clause a fixed first term, so each
                ' optional filter below can simply start with AND.
                SQL1 = SQL1 & " WHERE (" & KUL.tfrm & "stok.a_id > 0 )"
                ' A Tag that Val reads as 0 means no author was chosen, so no author filter is
                ' added. The publisher check works the same way.
                If Not Val(YAZAR.T_Kod.Tag) = 0 Then
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_yazar = " & Val(YAZAR.T_Kod.Tag) & ")"
                End If
                If Not Val(YAYINCI.T_Kod.Tag) = 0 Then
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_yayinevi = " & Val(YAYINCI.T_Kod.Tag) & ")"
                End If
                ' A group filter is skipped when the box shows XL_Tumu or is empty. Otherwise the
                ' text is trimmed and single quotes are doubled so it stays inside the N'...'
                ' literal. For example, O'Neil becomes N'O''Neil'.
                If SGruplar1.G1.Text = XL_Tumu Or SGruplar1.G1.Text = "" Then
                Else
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_grup1 =N'" & Replace(Trim(SGruplar1.G1.Text), "'", "''") & "')"
                End If
                If SGruplar1.G2.Text = XL_Tumu Or SGruplar1.G2.Text = "" Then
                Else
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_grup2 =N'" & Replace(Trim(SGruplar1.G2.Text), "'", "''") & "')"
                End If
                If SGruplar1.G3.Text = XL_Tumu Or SGruplar1.G3.Text = "" Then
                Else
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_grup3 =N'" & Replace(Trim(SGruplar1.G3.Text), "'", "''") & "')"
                End If
                If SGruplar1.G4.Text = XL_Tumu Or SGruplar1.G4.Text = "" Then
                Else
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_grup4 =N'" & Replace(Trim(SGruplar1.G4.Text), "'", "''") & "')"
                End If
                ' Groups 5 and 6 come from TextBox8 and TextBox9 and are compared as typed, with
                ' no Trim, unlike groups 1 to 4.
                If Not TextBox8.Text = "" Then
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_grup5 =N'" & Replace(TextBox8.Text, "'", "''") & "')"
                Else
                End If
                If Not TextBox9.Text = "" Then
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_grup6 =N'" & Replace(TextBox9.Text, "'", "''") & "')"
                Else
                End If
                ' The subquery keeps a stock if it has any one of the chosen attribute IDs, not
                ' all of them. Its GROUP BY yields each stock id once.
                If Not S_Ozniteliks_Id = "" Then
                    SQL1 = SQL1 & " AND " & KUL.tfrm & "stok.a_id IN(Select a_stok_id FROM " & KUL.tfrm & "stok_oznitelikveri WHERE  (a_nit_id IN (" & S_Ozniteliks_Id & ")) GROUP BY a_stok_id) "
                End If
            ' Incoming transfer mode sums movement lines per warehouse and stock over the chosen
            ' dates. Movement tables carry the KUL.tper prefix and card tables carry KUL.tfrm.
            Case Sozlukde_Bul("Transfer Giriş", L_LISAN)
                SQL1 = ""
                SQL1 = "SELECT " & KUL.tfrm & "ambar.a_adi AS Depo_Adi, " & KUL.tfrm & "stok.a_kod AS Stok_Kod, " & KUL.tfrm & "stok.a_adi AS Stok_Adi, " & KUL.tfrm & "stok.a_grup1 AS Stok_Grup, "
                SQL1 = SQL1 & " " & KUL.tfrm & "yazar.a_adi AS Yazar, " & KUL.tfrm & "yayinevi.a_adi AS Yayin, SUM(" & KUL.tper & "stkhdet.a_mik) AS T_Miktar, SUM(" & KUL.tper & "stkhdet.a_tutar) "
                SQL1 = SQL1 & " AS T_Tutar, SUM(" & KUL.tper & "stkhdet.a_isktut) AS T_Isk, SUM(" & KUL.tper & "stkhdet.a_kdvtut) AS T_Kdv, "
                SQL1 += " '' AS Cari_Kodu, '' AS Cari_Adi, '' As a_fgsm, "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_id,"
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup2 AS Stok_Grup2, "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup3 AS Stok_Grup3, "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup4 AS Stok_Grup4, "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup5 AS Stok_Grup5, "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup6 AS Stok_Grup6 "
                SQL1 = SQL1 & " FROM " & KUL.tper & "stkhdet INNER JOIN"
                SQL1 = SQL1 & " " & KUL.tfrm & "ambar ON " & KUL.tper & "stkhdet.a_ambar_id = " & KUL.tfrm & "ambar.a_id INNER JOIN"
                ' The line is matched to its header on a_gc, a_tur and a_id together, so each line
                ' joins only its own header. The header is needed for the a_oplan_id filter.
                SQL1 = SQL1 & " " & KUL.tper & "stkhmas ON " & KUL.tper & "stkhdet.a_gc = " & KUL.tper & "stkhmas.a_gc AND " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "stkhmas.a_tur AND "
                SQL1 = SQL1 & " " & KUL.tper & "stkhdet.a_id = " & KUL.tper & "stkhmas.a_id  INNER JOIN"
                SQL1 = SQL1 & " " & KUL.tfrm & "stok ON " & KUL.tper & "stkhdet.a_stok_id = " & KUL.tfrm & "stok.a_id LEFT OUTER JOIN"
                SQL1 = SQL1 & " " & KUL.tfrm & "yayinevi ON " & KUL.tfrm & "stok.a_yayinevi = " & KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
                SQL1 = SQL1 & " " & KUL.tfrm & "yazar ON " & KUL.tfrm & "stok.a_yazar = " & KUL.tfrm & "yazar.a_id"
                ' Both TarihUk values fall inside BETWEEN, so movements on the first and last day
                ' are included.
                SQL1 = SQL1 & " WHERE (" & KUL.tper & "stkhdet.a_tarih BETWEEN N'" & Ttextbox1.TarihUk & "' AND N'" & Ttextbox2.TarihUk & "') "
                ' When no warehouse is picked, lines from every warehouse are kept.
                If Not CbM_Depo.X_Secilenler("ID") = "" Then SQL1 = SQL1 & " AND (" & KUL.tper & "stkhdet.a_ambar_id IN( " & CbM_Depo.X_Secilenler("ID") & "))"
                ' The header's a_oplan_id is compared with the CbM_Depo_Cik choices. That picker
                ' is shown only in this mode, as set by ComboBox1_SelectedIndexChanged.
                If Not CbM_Depo_Cik.X_Secilenler("ID") = "" Then SQL1 = SQL1 & " AND (" & KUL.tper & "stkhmas.a_oplan_id IN( " & CbM_Depo_Cik.X_Secilenler("ID") & "))"

                If Not Val(YAZAR.T_Kod.Tag) = 0 Then
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_yazar = " & Val(YAZAR.T_Kod.Tag) & ")"
                End If
                If Not Val(YAYINCI.T_Kod.Tag) = 0 Then
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_yayinevi = " & Val(YAYINCI.T_Kod.Tag) & ")"
                End If


                If SGruplar1.G1.Text = XL_Tumu Or SGruplar1.G1.Text = "" Then
                Else
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_grup1 =N'" & Replace(Trim(SGruplar1.G1.Text), "'", "''") & "')"
                End If
                If SGruplar1.G2.Text = XL_Tumu Or SGruplar1.G2.Text = "" Then
                Else
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_grup2 =N'" & Replace(Trim(SGruplar1.G2.Text), "'", "''") & "')"
                End If
                If SGruplar1.G3.Text = XL_Tumu Or SGruplar1.G3.Text = "" Then
                Else
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_grup3 =N'" & Replace(Trim(SGruplar1.G3.Text), "'", "''") & "')"
                End If
                If SGruplar1.G4.Text = XL_Tumu Or SGruplar1.G4.Text = "" Then
                Else
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_grup4 =N'" & Replace(Trim(SGruplar1.G4.Text), "'", "''") & "')"
                End If
                If Not TextBox8.Text = "" Then
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_grup5 =N'" & Replace(TextBox8.Text, "'", "''") & "')"
                Else
                End If
                If Not TextBox9.Text = "" Then
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_grup6 =N'" & Replace(TextBox9.Text, "'", "''") & "')"
                Else
                End If
                If Not S_Ozniteliks_Id = "" Then
                    SQL1 = SQL1 & " AND " & KUL.tfrm & "stok.a_id IN(Select a_stok_id FROM " & KUL.tfrm & "stok_oznitelikveri WHERE  (a_nit_id IN (" & S_Ozniteliks_Id & ")) GROUP BY a_stok_id) "
                End If

                ' In this mode the types are fixed to 49 and 50 instead of coming from a picker.
                ' 49 is the document type DepoTranfer_Ekle writes.
                SQL1 = SQL1 & " AND (" & KUL.tper & "stkhdet.a_tur IN(49,50)) "
                ' Every non-aggregated column in the SELECT, except the literal '' columns, must
                ' also appear in this GROUP BY. Any column added above has to be added here as
                ' well.
                SQL1 = SQL1 & " GROUP BY " & KUL.tfrm & "ambar.a_adi, " & KUL.tfrm & "stok.a_grup1, " & KUL.tfrm & "stok.a_kod, " & KUL.tfrm & "stok.a_adi, " & KUL.tfrm & "yazar.a_adi, " & KUL.tfrm & "yayinevi.a_adi, "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_id, "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup2 , "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup3 , "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup4 , "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup5 , "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup6  "
            ' Sales and purchases share this query. Only the a_tur list added near the end
            ' differs.
            Case Sozlukde_Bul("Satışlar", L_LISAN), Sozlukde_Bul("Alışlar", L_LISAN)
                SQL1 = ""
                SQL1 = "SELECT " & KUL.tfrm & "ambar.a_adi AS Depo_Adi, " & KUL.tfrm & "stok.a_kod AS Stok_Kod, " & KUL.tfrm & "stok.a_adi AS Stok_Adi, " & KUL.tfrm & "stok.a_grup1 AS Stok_Grup, "
                SQL1 = SQL1 & " " & KUL.tfrm & "yazar.a_adi AS Yazar, " & KUL.tfrm & "yayinevi.a_adi AS Yayin, SUM(" & KUL.tper & "stkhdet.a_mik) AS T_Miktar, SUM(" & KUL.tper & "stkhdet.a_tutar) "
                SQL1 = SQL1 & " AS T_Tutar, SUM(" & KUL.tper & "stkhdet.a_isktut) AS T_Isk, SUM(" & KUL.tper & "stkhdet.a_kdvtut) AS T_Kdv, "
                SQL1 = SQL1 & " " & KUL.tfrm & "cari.a_kod AS Cari_Kodu, " & KUL.tfrm & "cari.a_adi AS Cari_Adi, " & KUL.tfrm & "cari.a_fgsm, "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_id,"
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup2 AS Stok_Grup2, "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup3 AS Stok_Grup3, "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup4 AS Stok_Grup4, "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup5 AS Stok_Grup5, "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup6 AS Stok_Grup6 "
                SQL1 = SQL1 & " FROM " & KUL.tper & "stkhdet INNER JOIN"
                SQL1 = SQL1 & " " & KUL.tfrm & "ambar ON " & KUL.tper & "stkhdet.a_ambar_id = " & KUL.tfrm & "ambar.a_id INNER JOIN"
                SQL1 = SQL1 & " " & KUL.tfrm & "stok ON " & KUL.tper & "stkhdet.a_stok_id = " & KUL.tfrm & "stok.a_id LEFT OUTER JOIN"
                SQL1 = SQL1 & " " & KUL.tfrm & "yayinevi ON " & KUL.tfrm & "stok.a_yayinevi = " & KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
                SQL1 = SQL1 & " " & KUL.tfrm & "yazar ON " & KUL.tfrm & "stok.a_yazar = " & KUL.tfrm & "yazar.a_id  INNER JOIN"
                ' Because this is an INNER JOIN, movement lines whose a_cari_id matches no
                ' customer row are left out of the totals.
                SQL1 = SQL1 & " " & KUL.tfrm & "cari ON " & KUL.tper & "stkhdet.a_cari_id = " & KUL.tfrm & "cari.a_id"
                SQL1 = SQL1 & " WHERE (" & KUL.tper & "stkhdet.a_tarih BETWEEN N'" & Ttextbox1.TarihUk & "' AND N'" & Ttextbox2.TarihUk & "') "
                ' A nonzero customer Tag limits the lines to that customer.
                If Not Val(HL_Cari1.T_Kod.Tag) = 0 Then
                    SQL1 = SQL1 & " AND (" & KUL.tper & "stkhdet.a_cari_id = " & Val(HL_Cari1.T_Kod.Tag) & ")"
                End If
                ' Unless ComboBox2 shows XL_Tumu, customers are filtered on a_htur using the
                ' quote-doubled text.
                If ComboBox2.Text = XL_Tumu Then
                Else
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "cari.a_htur = N'" & Replace(ComboBox2.Text, "'", "''") & "')"
                End If
                If Not CbM_Depo.X_Secilenler("ID") = "" Then SQL1 = SQL1 & " AND (" & KUL.tper & "stkhdet.a_ambar_id IN( " & CbM_Depo.X_Secilenler("ID") & "))"

                ' Customers with a_subeid 0 or NULL are always kept, along with any chosen
                ' branches. For example, picking branches 3 and 5 gives IN( 0,3,5). The OR sits
                ' inside its own parentheses so it does not weaken the other AND filters.
                If Not CbM_Sube.X_Secilenler("ID") = "" Then
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "cari.a_subeid IN( 0," & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tfrm & "cari.a_subeid IS NULL )"
                Else
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "cari.a_subeid IN( 0 ) OR " & KUL.tfrm & "cari.a_subeid IS NULL )"

                End If

                ' The customer group filter follows the same XL_Tumu rule as ComboBox2, using
                ' a_hgrp.
                If ComboBox3.Text = XL_Tumu Then
                Else
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "cari.a_hgrp = N'" & Replace(ComboBox3.Text, "'", "''") & "')"
                End If
                If Not Val(YAZAR.T_Kod.Tag) = 0 Then
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_yazar = " & Val(YAZAR.T_Kod.Tag) & ")"
                End If
                If Not Val(YAYINCI.T_Kod.Tag) = 0 Then
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_yayinevi = " & Val(YAYINCI.T_Kod.Tag) & ")"
                End If
                If SGruplar1.G1.Text = XL_Tumu Or SGruplar1.G1.Text = "" Then
                Else
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_grup1 =N'" & Replace(Trim(SGruplar1.G1.Text), "'", "''") & "')"
                End If
                If SGruplar1.G2.Text = XL_Tumu Or SGruplar1.G2.Text = "" Then
                Else
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_grup2 =N'" & Replace(Trim(SGruplar1.G2.Text), "'", "''") & "')"
                End If
                If SGruplar1.G3.Text = XL_Tumu Or SGruplar1.G3.Text = "" Then
                Else
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_grup3 =N'" & Replace(Trim(SGruplar1.G3.Text), "'", "''") & "')"
                End If
                If SGruplar1.G4.Text = XL_Tumu Or SGruplar1.G4.Text = "" Then
                Else
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_grup4 =N'" & Replace(Trim(SGruplar1.G4.Text), "'", "''") & "')"
                End If
                If Not TextBox8.Text = "" Then
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_grup5 =N'" & Replace(TextBox8.Text, "'", "''") & "')"
                Else
                End If
                If Not TextBox9.Text = "" Then
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "stok.a_grup6 =N'" & Replace(TextBox9.Text, "'", "''") & "')"
                Else
                End If
                If Not S_Ozniteliks_Id = "" Then
                    SQL1 = SQL1 & " AND " & KUL.tfrm & "stok.a_id IN(Select a_stok_id FROM " & KUL.tfrm & "stok_oznitelikveri WHERE  (a_nit_id IN (" & S_Ozniteliks_Id & ")) GROUP BY a_stok_id) "
                End If
                ' The type list comes from the ticked sales picker. Turler_Secili has already
                ' ensured it is not empty, which would otherwise produce IN() here.
                If ComboBox1.Text = Sozlukde_Bul("Satışlar", L_LISAN) Then
                    SQL1 = SQL1 & " AND (" & KUL.tper & "stkhdet.a_tur IN(" & CbM_Sat.X_Secilenler("ID") & ")) "
                End If
                If ComboBox1.Text = Sozlukde_Bul("Alışlar", L_LISAN) Then
                    SQL1 = SQL1 & " AND (" & KUL.tper & "stkhdet.a_tur IN(" & CbM_Al.X_Secilenler("ID") & ")) "
                End If
                SQL1 = SQL1 & " GROUP BY " & KUL.tfrm & "ambar.a_adi, " & KUL.tfrm & "stok.a_grup1, " & KUL.tfrm & "stok.a_kod, " & KUL.tfrm & "stok.a_adi, " & KUL.tfrm & "yazar.a_adi, " & KUL.tfrm & "yayinevi.a_adi, "
                ' Customer code, name and a_fgsm are part of the grouping. The same stock sold to
                ' two customers in one warehouse therefore yields two rows, and so does a stock
                ' moved in two warehouses.
                SQL1 = SQL1 & " " & KUL.tfrm & "cari.a_kod , " & KUL.tfrm & "cari.a_adi , " & KUL.tfrm & "cari.a_fgsm ,"
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_id, "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup2 , "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup3 , "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup4 , "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup5 , "
                SQL1 = SQL1 & " " & KUL.tfrm & "stok.a_grup6  "
        End Select
        ' The new DataTable replaces XGrid1's data source, so the previous listing is gone.
        ds2 = SQL_TABLO(SQL1, "TABLO", False, False, False)
        XGrid1.DataSource = ds2
        T_Mikt = 0 : T_Tut = 0
        ' The count and totals here match what Row_Col_Degisti computes for XGrid1, so the labels
        ' stay the same when focus later returns to that grid.
        Label8.Text = ds2.Rows.Count
        For I = 0 To ds2.Rows.Count - 1
            T_Mikt = T_Mikt + NULD(ds2, I, "T_Miktar") : T_Tut = T_Tut + NULD(ds2, I, "T_Tutar")
        Next
        ' With "##,###.##", a total of 1234.5 is shown as 1,234.5 and 12345.678 as 12,345.68.
        Label9.Text = Format(T_Mikt, "##,###.##") : Label10.Text = Format(T_Tut, "##,###.##")
        ' The cursor set to busy at the start is restored only after the labels are filled.
        FARE(Me, 0)
        Button2.Enabled = True
    End Sub
End Class
