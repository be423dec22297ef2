' Runs the STOK form's analysis button. Depending on the action in ComboBox15, it either fills the
' DGV2 grid with one of four movement-line lists for the current stock item, or prints the list
' last loaded. Two of the lists keep lines whose maxid.a_deger is 1 and two keep -1. Every query
' is built as a string from the same filter fragments (warehouse, stock item, date range, customer
' code) and run through eyaz.SQL_TABLO. Label56 is the state the two halves share: each list
' branch writes a caption there, and the print branch reads it back to choose its query and title,
' so a list must be loaded before printing.
Imports eyaz

Partial Public Class STOK
    Inherits Form

#Region "ANALİZ BUTONU"

    ''' <summary>
    ''' Builds and runs one SQL statement for the chosen action. ALTS and STIP are computed first
    ''' because every branch, list or print, appends them to its WHERE clause. List branches end by
    ''' falling through to the tab switch at the bottom, while print branches leave with Exit Sub
    ''' and keep the current tab.
    ''' </summary>
    Private Sub B_ISLEM_GERCEK_Click(sender As Object, e As EventArgs) Handles B_ISLEM_GERCEK.Click
        Dim BELGE As Long = 0 : Dim TUTAR As Double = 0 : Dim MIK As Double = 0 : Dim I As Integer = 0
        ' TT holds the main result and, after the lookups, the grid's data; TTT is reused for each
        ' per-row header lookup.
        Dim STIP As String = "" : Dim TTT As New DataTable : Dim RY As New RAPOR_YARAT
        Dim SQL1 As String : Dim TT As New DataTable : Dim ALTS As String = ""
        ' Warehouse filter: when the combo shows eyaz.XL_Tumu no condition is added; otherwise the
        ' selected value is compared with stkhdet.a_ambar_id. The fragment starts with AND so it
        ' can be appended straight after the other WHERE conditions.
        If ComboBox14.Text <> eyaz.XL_Tumu Then
            ALTS = "AND (" & KUL.tper & "stkhdet.a_ambar_id = " & Trim(ComboBox14.SelectedValue.ToString()) & ")"
        Else
            ALTS = ""
        End If

        ' When Label84 reads "A", the filter widens, through an IN subquery, to every stok row
        ' whose a_reftip is N'T' and whose a_refstokid is this item's id; otherwise it matches the
        ' item's own id only. Val turns non-numeric K_ID text into 0, so an empty id box produces
        ' a comparison with 0.
        If Label84.Text = "A" Then
            STIP = " AND (" & KUL.tper & "stkhdet.a_stok_id IN " _
                 & "((SELECT a_id FROM " & KUL.tfrm & "stok WHERE (a_reftip = N'T') AND (a_refstokid = " _
                 & Val(K_ID.Text) & ")) )) "
        Else
            STIP = " AND (" & KUL.tper & "stkhdet.a_stok_id = " & Val(K_ID.Text) & ")"
        End If
        ' ComboBox15 holds the action. LX_ISLEMSEC matches but does nothing, so it only reaches
        ' the tab switch at the end; text matching no case does the same.
        Select Case ComboBox15.Text
            Case LX_ISLEMSEC
            ' Purchase list: keeps lines whose joined maxid row has a_deger = 1. The SQL text is
            ' repeated in each branch rather than shared, so a change to one branch's joins or
            ' filters does not reach the others.
            Case LX_ALISBUL
                ' Aliases give the grid its column captions (Tarih, Evrak_No, Belge_No and so on).
                ' The raw a_tur, a_id, a_fattur and a_fatid columns are also carried, because the
                ' lookup loop below reads and overwrites them by these exact names. The creation
                ' and modification stamps are date and time columns joined with a space.
                SQL1 = "" : SQL1 = SQL1 & "SELECT " & KUL.tper & "stkhdet.a_tarih AS Tarih, " & KUL.tper & "maxid.a_adi AS Evrak_Adi, "
                SQL1 = SQL1 & KUL.tper & "stkhmas.a_kod AS Evrak_No, " & KUL.tper & "stkhmas.a_bno AS Belge_No, "
                SQL1 = SQL1 & " " & KUL.tfrm & "cari.a_kod AS Musteri_Kodu, " & KUL.tfrm & "cari.a_adi AS Musteri_Adi, "
                SQL1 = SQL1 & KUL.tper & "stkhdet.a_mik AS Miktar, " & KUL.tper & "stkhdet.a_brmfiy AS Birim_Fiyat, "
                SQL1 = SQL1 & " " & KUL.tper & "stkhdet.a_tutar AS Tutar, " & KUL.tper & "stkhdet.a_isk AS Iskonto_Orani, " & KUL.tper & "stkhdet.a_isk1 AS Iskonto_Orani1, "
                SQL1 = SQL1 & " " & KUL.tper & "stkhdet.a_isk2 AS Iskonto_Orani2, " & KUL.tper & "stkhdet.a_tur, " & KUL.tper & "stkhdet.a_id, " & KUL.tfrm & "hk_veri.a_hk6_sira, " & KUL.tfrm & "hk_ad6.a_deger "
                SQL1 = SQL1 & " , Max2.a_adi As BEvrak_Adi ," & KUL.tper & "stkhdet.a_fattur, " & KUL.tper & "stkhdet.a_fatid,"
                SQL1 = SQL1 & " " & KUL.tper & "stkhmas.a_cdate + ' ' + " & KUL.tper & "stkhmas.a_ctime as a_cdatetime,"
                SQL1 = SQL1 & " " & KUL.tper & "stkhmas.a_mdate + ' ' + " & KUL.tper & "stkhmas.a_mtime as a_mdatetime"
                SQL1 = SQL1 & " FROM "
                ' Nested join: stkhdet–maxid–stkhmas–cari is an inner chain, so a line without its
                ' header or customer is dropped. That whole chain is then right-outer-joined to
                ' Max2 on a_fattur, so lines with no matching Max2 row survive with a null
                ' BEvrak_Adi.
                SQL1 = SQL1 & " " & KUL.tper & "maxid AS Max2 RIGHT OUTER JOIN"
                SQL1 = SQL1 & " " & KUL.tper & "stkhdet INNER JOIN"
                ' CheckBox16 decides which column drives the maxid join: a_fattur when checked,
                ' a_tur otherwise. Because the WHERE tests maxid.a_deger, this also changes which
                ' lines pass the sign filter.
                If CheckBox16.Checked = True Then
                    SQL1 = SQL1 & " " & KUL.tper & "maxid ON " & KUL.tper & "stkhdet.a_fattur = " & KUL.tper & "maxid.a_id INNER JOIN"
                Else
                    SQL1 = SQL1 & " " & KUL.tper & "maxid ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "maxid.a_id INNER JOIN"
                End If
                SQL1 = SQL1 & " " & KUL.tper & "stkhmas ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "stkhmas.a_tur AND " & KUL.tper & "stkhdet.a_id = " & KUL.tper & "stkhmas.a_id INNER JOIN"
                SQL1 = SQL1 & " " & KUL.tfrm & "cari ON " & KUL.tper & "stkhmas.a_cari_id = " & KUL.tfrm & "cari.a_id ON Max2.a_id = " & KUL.tper & "stkhdet.a_fattur LEFT OUTER JOIN"
                ' The hk_ad6/hk_veri pair is left-outer-joined on the line's a_tur and a_id, so
                ' lines with no hk_veri row still appear with a_hk6_sira and a_deger empty. hk_ad6
                ' contributes a_deger only where its a_tur, a_cid and a_sira match the hk_veri
                ' row.
                SQL1 = SQL1 & " " & KUL.tfrm & "hk_ad6 RIGHT OUTER JOIN"
                SQL1 = SQL1 & " " & KUL.tfrm & "hk_veri ON " & KUL.tfrm & "hk_ad6.a_tur = " & KUL.tfrm & "hk_veri.a_tur AND " & KUL.tfrm & "hk_ad6.a_cid = " & KUL.tfrm & "hk_veri.a_cid AND "
                SQL1 = SQL1 & " " & KUL.tfrm & "hk_ad6.a_sira = " & KUL.tfrm & "hk_veri.a_hk6_sira ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tfrm & "hk_veri.a_tur AND "
                SQL1 = SQL1 & " " & KUL.tper & "stkhdet.a_id = " & KUL.tfrm & "hk_veri.a_id"
                ' Both date bounds pass through TTAR.TR2UK and have their quotes doubled before
                ' going into N'...' literals. BETWEEN includes both ends, so a line dated exactly
                ' on either bound is listed.
                SQL1 = SQL1 & " WHERE (" & KUL.tper & "maxid.a_deger = 1) AND (" & KUL.tper & "stkhdet.a_tarih BETWEEN N'" & Replace(TTAR.TR2UK(TextBox61.Text), "'", "''") & "' AND N'" & Replace(TTAR.TR2UK(TextBox62.Text), "'", "''") & "')"
                SQL1 = SQL1 & " " & STIP
                ' The customer filter is added only when TextBox63 has text, and it requires an
                ' exact match on cari.a_kod.
                If TextBox63.Text <> "" Then
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "cari.a_kod = N'" & Replace(TextBox63.Text, "'", "''") & "')"
                End If
                ' ALTS is appended last among the conditions; when empty it adds only a space.
                SQL1 = SQL1 & " " & ALTS
                ' Newest lines come first, and ties are ordered by customer code.
                SQL1 = SQL1 & " ORDER BY " & KUL.tper & "stkhdet.a_tarih DESC, " & KUL.tfrm & "cari.a_kod"
                TT = eyaz.SQL_TABLO(SQL1, "ISLEM", False, False, False)
                ' With CheckBox16 checked, each result row is enriched from the document named by
                ' its a_fattur and a_fatid, using one extra query per row; 200 rows mean 200 more
                ' queries.
                If CheckBox16.Checked = True Then
                    For I = 0 To TT.Rows.Count - 1
                        SQL1 = ""
                        SQL1 = "SELECT     a_kod, a_bno, a_tarih"
                        ' a_fattur picks the header table: 10–13 and 75 read stkcmas; 17, 20 and
                        ' 54 read stkgmas; 14–16 and any other value read stkhmas. For example, a
                        ' row with a_fattur = 54 and a_fatid = 7 queries stkgmas WHERE a_tur = 54
                        ' AND a_id = 7.
                        Select Case eyaz.NULN(TT, I, "a_fattur")
                            Case 10, 11, 12, 13
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkcmas"
                            Case 14, 15, 16
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkhmas"
                            Case 17, 20
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkgmas"
                            Case 54
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkgmas"
                            Case 75
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkcmas"
                            Case Else
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkhmas"
                        End Select
                        SQL1 = SQL1 & " WHERE     (a_tur = " _
                                    & eyaz.NULN(TT, I, "a_fattur") & ") AND (a_id = " & eyaz.NULN(TT, I, "a_fatid") & ")"
                        TTT = eyaz.SQL_TABLO(SQL1, "Evrak", False, False, False)
                        ' Rows.Count is used as a Boolean, so only a found header changes the row;
                        ' otherwise the row keeps its first-query values. The date is replaced
                        ' only when the header's a_tarih is non-empty, while Evrak_No and Belge_No
                        ' are always replaced. a_tur and a_id take a_fattur and a_fatid, whose own
                        ' columns stay unchanged.
                        If TTT.Rows.Count Then
                            If eyaz.NULA(TTT, 0, "a_tarih") <> "" Then TT.Rows(I).Item("Tarih") = eyaz.NULA(TTT, 0, "a_tarih")
                            TT.Rows(I).Item("Evrak_No") = eyaz.NULA(TTT, 0, "a_kod")
                            TT.Rows(I).Item("Belge_No") = eyaz.NULA(TTT, 0, "a_bno")
                            TT.Rows(I).Item("a_tur") = eyaz.NULN(TT, I, "a_fattur")
                            TT.Rows(I).Item("a_id") = eyaz.NULN(TT, I, "a_fatid")
                        End If
                    Next
                End If
                ' Binding happens after the loop, so the grid shows the replaced values. The rows
                ' keep the SQL order, which sorted on each line's own date, not on any date copied
                ' in above.
                DGV2.DataSource = TT
                ' The print branch matches Label56 against the same translated text from
                ' Sozlukde_Bul, so printing this list finds its case in any interface language.
                Label56.Text = Sozlukde_Bul("Alış Hareketleri", L_LISAN)
            ' Sales list: the same statement as the purchase branch, except that maxid.a_deger
            ' must be -1.
            Case LX_SATISBUL
                SQL1 = "" : SQL1 = SQL1 & "SELECT " & KUL.tper & "stkhdet.a_tarih AS Tarih, " & KUL.tper & "maxid.a_adi AS Evrak_Adi, "
                SQL1 = SQL1 & KUL.tper & "stkhmas.a_kod AS Evrak_No, " & KUL.tper & "stkhmas.a_bno AS Belge_No, "
                SQL1 = SQL1 & " " & KUL.tfrm & "cari.a_kod AS Musteri_Kodu, " & KUL.tfrm & "cari.a_adi AS Musteri_Adi, "
                SQL1 = SQL1 & KUL.tper & "stkhdet.a_mik AS Miktar, " & KUL.tper & "stkhdet.a_brmfiy AS Birim_Fiyat, "
                SQL1 = SQL1 & " " & KUL.tper & "stkhdet.a_tutar AS Tutar, " & KUL.tper & "stkhdet.a_isk AS Iskonto_Orani, " & KUL.tper & "stkhdet.a_isk1 AS Iskonto_Orani1, "
                SQL1 = SQL1 & " " & KUL.tper & "stkhdet.a_isk2 AS Iskonto_Orani2, " & KUL.tper & "stkhdet.a_tur, " & KUL.tper & "stkhdet.a_id, " & KUL.tfrm & "hk_veri.a_hk6_sira, " & KUL.tfrm & "hk_ad6.a_deger "
                SQL1 = SQL1 & " , Max2.a_adi As BEvrak_Adi ," & KUL.tper & "stkhdet.a_fattur, " & KUL.tper & "stkhdet.a_fatid,"
                SQL1 = SQL1 & " " & KUL.tper & "stkhmas.a_cdate + ' ' + " & KUL.tper & "stkhmas.a_ctime as a_cdatetime,"
                SQL1 = SQL1 & " " & KUL.tper & "stkhmas.a_mdate + ' ' + " & KUL.tper & "stkhmas.a_mtime as a_mdatetime"
                SQL1 = SQL1 & " FROM "
                SQL1 = SQL1 & " " & KUL.tper & "maxid AS Max2 RIGHT OUTER JOIN"
                SQL1 = SQL1 & " " & KUL.tper & "stkhdet INNER JOIN"
                If CheckBox16.Checked = True Then
                    SQL1 = SQL1 & " " & KUL.tper & "maxid ON " & KUL.tper & "stkhdet.a_fattur = " & KUL.tper & "maxid.a_id INNER JOIN"
                Else
                    SQL1 = SQL1 & " " & KUL.tper & "maxid ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "maxid.a_id INNER JOIN"
                End If
                SQL1 = SQL1 & " " & KUL.tper & "stkhmas ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "stkhmas.a_tur AND " & KUL.tper & "stkhdet.a_id = " & KUL.tper & "stkhmas.a_id INNER JOIN"
                SQL1 = SQL1 & " " & KUL.tfrm & "cari ON " & KUL.tper & "stkhmas.a_cari_id = " & KUL.tfrm & "cari.a_id ON Max2.a_id = " & KUL.tper & "stkhdet.a_fattur LEFT OUTER JOIN"
                SQL1 = SQL1 & " " & KUL.tfrm & "hk_ad6 RIGHT OUTER JOIN"
                SQL1 = SQL1 & " " & KUL.tfrm & "hk_veri ON " & KUL.tfrm & "hk_ad6.a_tur = " & KUL.tfrm & "hk_veri.a_tur AND " & KUL.tfrm & "hk_ad6.a_cid = " & KUL.tfrm & "hk_veri.a_cid AND "
                SQL1 = SQL1 & " " & KUL.tfrm & "hk_ad6.a_sira = " & KUL.tfrm & "hk_veri.a_hk6_sira ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tfrm & "hk_veri.a_tur AND "
                SQL1 = SQL1 & " " & KUL.tper & "stkhdet.a_id = " & KUL.tfrm & "hk_veri.a_id"
                ' The sign of the a_deger test is the only SQL difference from the purchase list;
                ' SQL reads the literal '- 1' as negative one.
                SQL1 = SQL1 & " WHERE (" & KUL.tper & "maxid.a_deger = - 1) AND (" & KUL.tper & "stkhdet.a_tarih BETWEEN N'" & Replace(TTAR.TR2UK(TextBox61.Text), "'", "''") & "' AND N'" & Replace(TTAR.TR2UK(TextBox62.Text), "'", "''") & "')"
                SQL1 = SQL1 & " " & STIP
                If TextBox63.Text <> "" Then
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "cari.a_kod = N'" & Replace(TextBox63.Text, "'", "''") & "')"
                End If
                SQL1 = SQL1 & " " & ALTS
                SQL1 = SQL1 & " ORDER BY " & KUL.tper & "stkhdet.a_tarih DESC, " & KUL.tfrm & "cari.a_kod"
                TT = eyaz.SQL_TABLO(SQL1, "ISLEM", False, False, False)
                ' This is the same per-row header lookup as the purchase branch, including keeping
                ' the original date when the header's a_tarih is empty.
                If CheckBox16.Checked = True Then
                    For I = 0 To TT.Rows.Count - 1
                        SQL1 = ""
                        SQL1 = "SELECT     a_kod, a_bno, a_tarih"
                        Select Case eyaz.NULN(TT, I, "a_fattur")
                            Case 10, 11, 12, 13
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkcmas"
                            Case 14, 15, 16
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkhmas"
                            Case 17, 20
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkgmas"
                            Case 54
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkgmas"
                            Case 75
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkcmas"
                            Case Else
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkhmas"
                        End Select
                        SQL1 = SQL1 & " WHERE     (a_tur = " _
                                    & eyaz.NULN(TT, I, "a_fattur") & ") AND (a_id = " & eyaz.NULN(TT, I, "a_fatid") & ")"
                        TTT = eyaz.SQL_TABLO(SQL1, "Evrak", False, False, False)
                        If TTT.Rows.Count Then
                            If eyaz.NULA(TTT, 0, "a_tarih") <> "" Then TT.Rows(I).Item("Tarih") = eyaz.NULA(TTT, 0, "a_tarih")
                            TT.Rows(I).Item("Evrak_No") = eyaz.NULA(TTT, 0, "a_kod")
                            TT.Rows(I).Item("Belge_No") = eyaz.NULA(TTT, 0, "a_bno")
                            TT.Rows(I).Item("a_tur") = eyaz.NULN(TT, I, "a_fattur")
                            TT.Rows(I).Item("a_id") = eyaz.NULN(TT, I, "a_fatid")
                        End If
                    Next
                End If
                DGV2.DataSource = TT
                ' Same coupling as above: printing looks for the translated 'Satış Hareketleri' in
                ' Label56.
                Label56.Text = Sozlukde_Bul("Satış Hareketleri", L_LISAN)
            ' Unlike the purchase list, stkhmas and cari are left outer joins here, so lines with
            ' no header or customer are kept with empty Evrak_No, Belge_No and customer columns. A
            ' TextBox63 filter on cari.a_kod still drops them, because a null code never equals
            ' the text. BEvrak_Adi is a constant blank, since Max2 is not joined.
            Case LX_TUMGIRIS
                SQL1 = "" : SQL1 = "SELECT     " & KUL.tper & "stkhdet.a_tarih AS Tarih, " & KUL.tper & "maxid.a_adi AS Evrak_Adi, "
                SQL1 = SQL1 & KUL.tper & "stkhmas.a_kod AS Evrak_No, " & KUL.tper & "stkhmas.a_bno AS Belge_No, "
                SQL1 = SQL1 & " " & KUL.tfrm & "cari.a_kod AS Musteri_Kodu, " & KUL.tfrm & "cari.a_adi AS Musteri_Adi, "
                SQL1 = SQL1 & KUL.tper & "stkhdet.a_mik AS Miktar, " & KUL.tper & "stkhdet.a_brmfiy AS Birim_Fiyat, "
                SQL1 = SQL1 & " " & KUL.tper & "stkhdet.a_tutar AS Tutar, " & KUL.tper & "stkhdet.a_isk AS Iskonto_Orani, " & KUL.tper & "stkhdet.a_isk1 AS Iskonto_Orani1, "
                SQL1 = SQL1 & " " & KUL.tper & "stkhdet.a_isk2 AS Iskonto_Orani2, " & KUL.tper & "stkhdet.a_tur, " & KUL.tper & "stkhdet.a_id, " & KUL.tfrm & "hk_veri.a_hk6_sira, " & KUL.tfrm & "hk_ad6.a_deger"
                SQL1 = SQL1 & " , ' ' As BEvrak_Adi ," & KUL.tper & "stkhdet.a_fattur, " & KUL.tper & "stkhdet.a_fatid,"
                SQL1 = SQL1 & " " & KUL.tper & "stkhmas.a_cdate + ' ' + " & KUL.tper & "stkhmas.a_ctime as a_cdatetime,"
                SQL1 = SQL1 & " " & KUL.tper & "stkhmas.a_mdate + ' ' + " & KUL.tper & "stkhmas.a_mtime as a_mdatetime"
                ' The hk tables come first here, and the stkhdet–maxid pair is right-outer-joined
                ' to them on a_tur and a_id. That keeps every line whether or not it has an
                ' hk_veri row.
                SQL1 = SQL1 & " FROM         " & KUL.tfrm & "hk_ad6 RIGHT OUTER JOIN"
                SQL1 = SQL1 & " " & KUL.tfrm & "hk_veri ON " & KUL.tfrm & "hk_ad6.a_tur = " & KUL.tfrm & "hk_veri.a_tur AND " & KUL.tfrm & "hk_ad6.a_cid = " & KUL.tfrm & "hk_veri.a_cid AND "
                SQL1 = SQL1 & " " & KUL.tfrm & "hk_ad6.a_sira = " & KUL.tfrm & "hk_veri.a_hk6_sira RIGHT OUTER JOIN"
                SQL1 = SQL1 & " " & KUL.tper & "stkhdet INNER JOIN"
                If CheckBox16.Checked = True Then
                    SQL1 = SQL1 & " " & KUL.tper & "maxid ON " & KUL.tper & "stkhdet.a_fattur = " & KUL.tper & "maxid.a_id ON " & KUL.tfrm & "hk_veri.a_tur = " & KUL.tper & "stkhdet.a_tur AND "
                Else
                    SQL1 = SQL1 & " " & KUL.tper & "maxid ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "maxid.a_id ON " & KUL.tfrm & "hk_veri.a_tur = " & KUL.tper & "stkhdet.a_tur AND "
                End If
                SQL1 = SQL1 & " " & KUL.tfrm & "hk_veri.a_id = " & KUL.tper & "stkhdet.a_id LEFT OUTER JOIN"
                SQL1 = SQL1 & " " & KUL.tper & "stkhmas ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "stkhmas.a_tur AND " & KUL.tper & "stkhdet.a_id = " & KUL.tper & "stkhmas.a_id LEFT OUTER JOIN"
                SQL1 = SQL1 & " " & KUL.tfrm & "cari ON " & KUL.tper & "stkhmas.a_cari_id = " & KUL.tfrm & "cari.a_id"
                ' Keeps maxid.a_deger = 1, the same sign as the purchase list.
                SQL1 = SQL1 & " WHERE (" & KUL.tper & "maxid.a_deger = 1) AND (" & KUL.tper & "stkhdet.a_tarih BETWEEN N'" & Replace(TTAR.TR2UK(TextBox61.Text), "'", "''") & "' AND N'" & Replace(TTAR.TR2UK(TextBox62.Text), "'", "''") & "')"
                SQL1 = SQL1 & " " & STIP
                If TextBox63.Text <> "" Then
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "cari.a_kod = N'" & Replace(TextBox63.Text, "'", "''") & "')"
                End If
                SQL1 = SQL1 & " " & ALTS
                SQL1 = SQL1 & " ORDER BY " & KUL.tper & "stkhdet.a_tarih DESC, " & KUL.tfrm & "cari.a_kod"
                TT = eyaz.SQL_TABLO(SQL1, "ISLEM", False, False, False)
                If CheckBox16.Checked = True Then
                    For I = 0 To TT.Rows.Count - 1
                        SQL1 = ""
                        SQL1 = "SELECT     a_kod, a_bno, a_tarih"
                        Select Case eyaz.NULN(TT, I, "a_fattur")
                            Case 10, 11, 12, 13
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkcmas"
                            Case 14, 15, 16
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkhmas"
                            Case 17, 20
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkgmas"
                            Case 54
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkgmas"
                            Case 75
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkcmas"
                            Case Else
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkhmas"
                        End Select
                        SQL1 = SQL1 & " WHERE     (a_tur = " _
                                    & eyaz.NULN(TT, I, "a_fattur") & ") AND (a_id = " & eyaz.NULN(TT, I, "a_fatid") & ")"
                        TTT = eyaz.SQL_TABLO(SQL1, "Evrak", False, False, False)
                        ' Unlike the purchase and sales loops, the date is replaced here even when
                        ' the header's a_tarih is empty.
                        If TTT.Rows.Count Then
                            TT.Rows(I).Item("Tarih") = eyaz.NULA(TTT, 0, "a_tarih")
                            TT.Rows(I).Item("Evrak_No") = eyaz.NULA(TTT, 0, "a_kod")
                            TT.Rows(I).Item("Belge_No") = eyaz.NULA(TTT, 0, "a_bno")
                            TT.Rows(I).Item("a_tur") = eyaz.NULN(TT, I, "a_fattur")
                            TT.Rows(I).Item("a_id") = eyaz.NULN(TT, I, "a_fatid")
                        End If
                    Next
                End If
                DGV2.DataSource = TT
                ' Label56 gets LX_TUMGIRIS itself rather than a Sozlukde_Bul lookup, and the print
                ' branch matches it by the same value.
                Label56.Text = LX_TUMGIRIS
            ' Keeps maxid.a_deger = -1. The joins differ from the branch above: stkhmas sits
            ' inside the inner chain, so lines without a header are dropped and only cari is
            ' optional.
            Case LX_TUMCIKIS
                SQL1 = "" : SQL1 = "SELECT     " & KUL.tper & "stkhdet.a_tarih AS Tarih, " & KUL.tper & "maxid.a_adi AS Evrak_Adi, "
                SQL1 = SQL1 & KUL.tper & "stkhmas.a_kod AS Evrak_No, " & KUL.tper & "stkhmas.a_bno AS Belge_No, "
                SQL1 = SQL1 & " " & KUL.tfrm & "cari.a_kod AS Musteri_Kodu, " & KUL.tfrm & "cari.a_adi AS Musteri_Adi, "
                SQL1 = SQL1 & KUL.tper & "stkhdet.a_mik AS Miktar, " & KUL.tper & "stkhdet.a_brmfiy AS Birim_Fiyat, "
                SQL1 = SQL1 & " " & KUL.tper & "stkhdet.a_tutar AS Tutar, " & KUL.tper & "stkhdet.a_isk AS Iskonto_Orani, " & KUL.tper & "stkhdet.a_isk1 AS Iskonto_Orani1, "
                SQL1 = SQL1 & " " & KUL.tper & "stkhdet.a_isk2 AS Iskonto_Orani2, " & KUL.tper & "stkhdet.a_tur, " & KUL.tper & "stkhdet.a_id, " & KUL.tfrm & "hk_veri.a_hk6_sira, " & KUL.tfrm & "hk_ad6.a_deger"
                SQL1 = SQL1 & " , ' ' As BEvrak_Adi ," & KUL.tper & "stkhdet.a_fattur, " & KUL.tper & "stkhdet.a_fatid,"
                SQL1 = SQL1 & " " & KUL.tper & "stkhmas.a_cdate + ' ' + " & KUL.tper & "stkhmas.a_ctime as a_cdatetime,"
                SQL1 = SQL1 & " " & KUL.tper & "stkhmas.a_mdate + ' ' + " & KUL.tper & "stkhmas.a_mtime as a_mdatetime"
                SQL1 = SQL1 & " FROM         " & KUL.tfrm & "hk_ad6 RIGHT OUTER JOIN"
                SQL1 = SQL1 & " " & KUL.tfrm & "hk_veri ON " & KUL.tfrm & "hk_ad6.a_tur = " & KUL.tfrm & "hk_veri.a_tur AND " & KUL.tfrm & "hk_ad6.a_cid = " & KUL.tfrm & "hk_veri.a_cid AND "
                SQL1 = SQL1 & " " & KUL.tfrm & "hk_ad6.a_sira = " & KUL.tfrm & "hk_veri.a_hk6_sira RIGHT OUTER JOIN"
                SQL1 = SQL1 & " " & KUL.tper & "stkhdet INNER JOIN"
                If CheckBox16.Checked = True Then
                    SQL1 = SQL1 & " " & KUL.tper & "maxid ON " & KUL.tper & "stkhdet.a_fattur = " & KUL.tper & "maxid.a_id INNER JOIN"
                Else
                    SQL1 = SQL1 & " " & KUL.tper & "maxid ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "maxid.a_id INNER JOIN"
                End If
                ' The trailing ON closes the right outer join to hk_veri opened in the FROM, after
                ' the inner chain stkhdet–maxid–stkhmas has been formed.
                SQL1 = SQL1 & " " & KUL.tper & "stkhmas ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "stkhmas.a_tur AND " & KUL.tper & "stkhdet.a_id = " & KUL.tper & "stkhmas.a_id ON "
                SQL1 = SQL1 & " " & KUL.tfrm & "hk_veri.a_tur = " & KUL.tper & "stkhdet.a_tur AND " & KUL.tfrm & "hk_veri.a_id = " & KUL.tper & "stkhdet.a_id LEFT OUTER JOIN"
                SQL1 = SQL1 & " " & KUL.tfrm & "cari ON " & KUL.tper & "stkhmas.a_cari_id = " & KUL.tfrm & "cari.a_id"
                SQL1 = SQL1 & " WHERE (" & KUL.tper & "maxid.a_deger = - 1) AND (" & KUL.tper & "stkhdet.a_tarih BETWEEN N'" & Replace(TTAR.TR2UK(TextBox61.Text), "'", "''") & "' AND N'" & Replace(TTAR.TR2UK(TextBox62.Text), "'", "''") & "')"
                SQL1 = SQL1 & " " & STIP
                If TextBox63.Text <> "" Then
                    SQL1 = SQL1 & " AND (" & KUL.tfrm & "cari.a_kod = N'" & Replace(TextBox63.Text, "'", "''") & "')"
                End If
                SQL1 = SQL1 & " " & ALTS
                SQL1 = SQL1 & " ORDER BY " & KUL.tper & "stkhdet.a_tarih DESC, " & KUL.tfrm & "cari.a_kod"
                TT = eyaz.SQL_TABLO(SQL1, "ISLEM", False, False, False)
                If CheckBox16.Checked = True Then
                    For I = 0 To TT.Rows.Count - 1
                        SQL1 = ""
                        SQL1 = "SELECT     a_kod, a_bno, a_tarih"
                        Select Case eyaz.NULN(TT, I, "a_fattur")
                            Case 10, 11, 12, 13
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkcmas"
                            Case 14, 15, 16
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkhmas"
                            Case 17, 20
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkgmas"
                            Case 54
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkgmas"
                            Case 75
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkcmas"
                            Case Else
                                SQL1 = SQL1 & " FROM " & KUL.tper & "stkhmas"
                        End Select
                        SQL1 = SQL1 & " WHERE     (a_tur = " _
                                    & eyaz.NULN(TT, I, "a_fattur") & ") AND (a_id = " & eyaz.NULN(TT, I, "a_fatid") & ")"
                        TTT = eyaz.SQL_TABLO(SQL1, "Evrak", False, False, False)
                        If TTT.Rows.Count Then
                            ' As in the other loop of this kind, the date is overwritten even when
                            ' the header's a_tarih is empty.
                            TT.Rows(I).Item("Tarih") = eyaz.NULA(TTT, 0, "a_tarih")
                            TT.Rows(I).Item("Evrak_No") = eyaz.NULA(TTT, 0, "a_kod")
                            TT.Rows(I).Item("Belge_No") = eyaz.NULA(TTT, 0, "a_bno")
                            TT.Rows(I).Item("a_tur") = eyaz.NULN(TT, I, "a_fattur")
                            TT.Rows(I).Item("a_id") = eyaz.NULN(TT, I, "a_fatid")
                        End If
                    Next
                End If
                DGV2.DataSource = TT
                ' The print branch compares Label56 with LX_TUMCIKIS directly, so this value must
                ' stay the same on both sides.
                Label56.Text = LX_TUMCIKIS
            ' Print rebuilds a query for the list named in Label56 instead of reusing the grid's
            ' table, so it reflects the filter controls as they are now. Print queries have no hk
            ' or Max2 joins and no per-row header lookup; CheckBox16 changes only the maxid join.
            ' If Label56 matches no case, nothing is printed and control reaches the tab switch.
            Case LX_YAZDIR
                Select Case Label56.Text
                    ' Case expressions are evaluated at run time, so the translated caption is
                    ' compared with what the sales list stored in Label56.
                    Case Sozlukde_Bul("Satış Hareketleri", L_LISAN)
                        SQL1 = ""
                        SQL1 = SQL1 & "SELECT " & KUL.tper & "stkhdet.a_tarih As Tarih, " & KUL.tper & "maxid.a_adi As Evrak_Adi, " & KUL.tper & "stkhmas.a_kod As Evrak_No, " & KUL.tper & "stkhmas.a_bno As Belge_No, " & KUL.tfrm & "cari.a_kod AS Musteri_Kodu, "
                        SQL1 = SQL1 & " " & KUL.tfrm & "cari.a_adi AS Musteri_Adi, " & KUL.tper & "stkhdet.a_mik As Miktar, " & KUL.tper & "stkhdet.a_brmfiy As Birim_Fiyat, " & KUL.tper & "stkhdet.a_tutar As Tutar, " & KUL.tper & "stkhdet.a_isk As Iskonto_Orani, "
                        ' Constant columns feed the report header: a title, the date bounds as
                        ' typed (not passed through TTAR.TR2UK, unlike the WHERE), the company
                        ' name from KUL.FIRAD, and the item code and name from TextBox1 and
                        ' TextBox2, all with quotes doubled.
                        SQL1 = SQL1 & " 'Satış Hareketleri' As Baslik , N'" & Replace(TextBox61.Text, "'", "''") & "' As BTAR, N'" & Replace(TextBox62.Text, "'", "''") & "' As STAR, N'" & Replace(KUL.FIRAD, "'", "''") & "' As Firma, "
                        SQL1 = SQL1 & " N'" & Replace(TextBox1.Text, "'", "''") & "' As Stok_Kodu, N'" & Replace(TextBox2.Text, "'", "''") & "' As Stok_Adi"
                        SQL1 = SQL1 & " FROM " & KUL.tper & "stkhdet INNER JOIN"
                        If CheckBox16.Checked = True Then
                            SQL1 = SQL1 & " " & KUL.tper & "maxid ON " & KUL.tper & "stkhdet.a_fattur = " & KUL.tper & "maxid.a_id INNER JOIN"
                        Else
                            SQL1 = SQL1 & " " & KUL.tper & "maxid ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "maxid.a_id INNER JOIN"
                        End If
                        SQL1 = SQL1 & " " & KUL.tper & "stkhmas ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "stkhmas.a_tur AND " & KUL.tper & "stkhdet.a_id = " & KUL.tper & "stkhmas.a_id INNER JOIN"
                        SQL1 = SQL1 & " " & KUL.tfrm & "cari ON " & KUL.tper & "stkhmas.a_cari_id = " & KUL.tfrm & "cari.a_id "
                        SQL1 = SQL1 & " WHERE (" & KUL.tper & "maxid.a_deger = - 1) AND (" & KUL.tper & "stkhdet.a_tarih BETWEEN N'" & Replace(TTAR.TR2UK(TextBox61.Text), "'", "''") & "' AND N'" & Replace(TTAR.TR2UK(TextBox62.Text), "'", "''") & "')"
                        SQL1 = SQL1 & " " & STIP
                        If TextBox63.Text <> "" Then
                            SQL1 = SQL1 & " AND (" & KUL.tfrm & "cari.a_kod = N'" & Replace(TextBox63.Text, "'", "''") & "')"
                        End If
                        SQL1 = SQL1 & " " & ALTS
                        SQL1 = SQL1 & " ORDER BY " & KUL.tper & "stkhdet.a_tarih DESC, " & KUL.tfrm & "cari.a_kod"
                        ' The table becomes the report's data, with R_TUR set to "DATA" and R_SQL
                        ' set to an empty string. All four print cases open the same
                        ' r_stok_har.frx report as a child of genel.F_ANA.
                        TT = eyaz.SQL_TABLO(SQL1, "VERI", True, True, True)
                        Dim FAR As New FR_Goster
                        FAR.R_TUR = "DATA"
                        FAR.R_DOSYA = "r_stok_har.frx"
                        FAR.R_VERI = TT
                        FAR.R_SQL = ""
                        FAR.MdiParent = genel.F_ANA
                        FAR.Show()
                        ' Exit Sub skips the tab switch at the end, so the form keeps its current
                        ' tab while the report window opens.
                        eyaz.FARE(Me, 0)
                        Exit Sub
                    ' Purchase print: the same as the sales print, but with a_deger = 1 and the
                    ' title 'Alış Hareketleri'.
                    Case Sozlukde_Bul("Alış Hareketleri", L_LISAN)
                        SQL1 = ""
                        SQL1 = SQL1 & "SELECT " & KUL.tper & "stkhdet.a_tarih As Tarih, " & KUL.tper & "maxid.a_adi As Evrak_Adi, " & KUL.tper & "stkhmas.a_kod As Evrak_No, " & KUL.tper & "stkhmas.a_bno As Belge_No, " & KUL.tfrm & "cari.a_kod AS Musteri_Kodu, "
                        SQL1 = SQL1 & " " & KUL.tfrm & "cari.a_adi AS Musteri_Adi, " & KUL.tper & "stkhdet.a_mik As Miktar, " & KUL.tper & "stkhdet.a_brmfiy As Birim_Fiyat, " & KUL.tper & "stkhdet.a_tutar As Tutar, " & KUL.tper & "stkhdet.a_isk As Iskonto_Orani, "
                        SQL1 = SQL1 & " 'Alış Hareketleri' As Baslik , N'" & Replace(TextBox61.Text, "'", "''") & "' As BTAR, N'" & Replace(TextBox62.Text, "'", "''") & "' As STAR, N'" & Replace(KUL.FIRAD, "'", "''") & "' As Firma, "
                        SQL1 = SQL1 & " N'" & Replace(TextBox1.Text, "'", "''") & "' As Stok_Kodu, N'" & Replace(TextBox2.Text, "'", "''") & "' As Stok_Adi"
                        SQL1 = SQL1 & " FROM " & KUL.tper & "stkhdet INNER JOIN"
                        If CheckBox16.Checked = True Then
                            SQL1 = SQL1 & " " & KUL.tper & "maxid ON " & KUL.tper & "stkhdet.a_fattur = " & KUL.tper & "maxid.a_id INNER JOIN"
                        Else
                            SQL1 = SQL1 & " " & KUL.tper & "maxid ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "maxid.a_id INNER JOIN"
                        End If
                        SQL1 = SQL1 & " " & KUL.tper & "stkhmas ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "stkhmas.a_tur AND " & KUL.tper & "stkhdet.a_id = " & KUL.tper & "stkhmas.a_id INNER JOIN"
                        SQL1 = SQL1 & " " & KUL.tfrm & "cari ON " & KUL.tper & "stkhmas.a_cari_id = " & KUL.tfrm & "cari.a_id "
                        SQL1 = SQL1 & " WHERE (" & KUL.tper & "maxid.a_deger = 1) AND (" & KUL.tper & "stkhdet.a_tarih BETWEEN N'" & Replace(TTAR.TR2UK(TextBox61.Text), "'", "''") & "' AND N'" & Replace(TTAR.TR2UK(TextBox62.Text), "'", "''") & "')"
                        SQL1 = SQL1 & " " & STIP
                        If TextBox63.Text <> "" Then
                            SQL1 = SQL1 & " AND (" & KUL.tfrm & "cari.a_kod = N'" & Replace(TextBox63.Text, "'", "''") & "')"
                        End If
                        SQL1 = SQL1 & " " & ALTS
                        SQL1 = SQL1 & " ORDER BY " & KUL.tper & "stkhdet.a_tarih DESC, " & KUL.tfrm & "cari.a_kod"
                        TT = eyaz.SQL_TABLO(SQL1, "VERI", True, True, True)
                        Dim FAR As New FR_Goster
                        FAR.R_TUR = "DATA"
                        FAR.R_DOSYA = "r_stok_har.frx"
                        FAR.R_VERI = TT
                        FAR.R_SQL = ""
                        FAR.MdiParent = genel.F_ANA
                        FAR.Show()
                        eyaz.FARE(Me, 0)
                        Exit Sub
                    ' Printing the LX_TUMGIRIS list reuses the 'Alış Hareketleri' title and
                    ' a_deger = 1, with cari left-outer-joined so lines without a customer print
                    ' with blank customer columns. Unlike that list, stkhmas stays an inner join
                    ' here.
                    Case LX_TUMGIRIS
                        SQL1 = ""
                        SQL1 = SQL1 & "SELECT " & KUL.tper & "stkhdet.a_tarih As Tarih, " & KUL.tper & "maxid.a_adi As Evrak_Adi, " & KUL.tper & "stkhmas.a_kod As Evrak_No, " & KUL.tper & "stkhmas.a_bno As Belge_No, " & KUL.tfrm & "cari.a_kod AS Musteri_Kodu, "
                        SQL1 = SQL1 & " " & KUL.tfrm & "cari.a_adi AS Musteri_Adi, " & KUL.tper & "stkhdet.a_mik As Miktar, " & KUL.tper & "stkhdet.a_brmfiy As Birim_Fiyat, " & KUL.tper & "stkhdet.a_tutar As Tutar, " & KUL.tper & "stkhdet.a_isk As Iskonto_Orani, "
                        SQL1 = SQL1 & " 'Alış Hareketleri' As Baslik , N'" & Replace(TextBox61.Text, "'", "''") & "' As BTAR, N'" & Replace(TextBox62.Text, "'", "''") & "' As STAR, N'" & Replace(KUL.FIRAD, "'", "''") & "' As Firma, "
                        SQL1 = SQL1 & " N'" & Replace(TextBox1.Text, "'", "''") & "' As Stok_Kodu, N'" & Replace(TextBox2.Text, "'", "''") & "' As Stok_Adi"
                        SQL1 = SQL1 & " FROM " & KUL.tper & "stkhdet INNER JOIN"
                        If CheckBox16.Checked = True Then
                            SQL1 = SQL1 & " " & KUL.tper & "maxid ON " & KUL.tper & "stkhdet.a_fattur = " & KUL.tper & "maxid.a_id INNER JOIN"
                        Else
                            SQL1 = SQL1 & " " & KUL.tper & "maxid ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "maxid.a_id INNER JOIN"
                        End If
                        SQL1 = SQL1 & " " & KUL.tper & "stkhmas ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "stkhmas.a_tur AND " & KUL.tper & "stkhdet.a_id = " & KUL.tper & "stkhmas.a_id LEFT OUTER JOIN "
                        SQL1 = SQL1 & " " & KUL.tfrm & "cari ON " & KUL.tper & "stkhmas.a_cari_id = " & KUL.tfrm & "cari.a_id "
                        SQL1 = SQL1 & " WHERE (" & KUL.tper & "maxid.a_deger = 1) AND (" & KUL.tper & "stkhdet.a_tarih BETWEEN N'" & Replace(TTAR.TR2UK(TextBox61.Text), "'", "''") & "' AND N'" & Replace(TTAR.TR2UK(TextBox62.Text), "'", "''") & "')"
                        SQL1 = SQL1 & " " & STIP
                        If TextBox63.Text <> "" Then
                            SQL1 = SQL1 & " AND (" & KUL.tfrm & "cari.a_kod = N'" & Replace(TextBox63.Text, "'", "''") & "')"
                        End If
                        SQL1 = SQL1 & " " & ALTS
                        SQL1 = SQL1 & " ORDER BY " & KUL.tper & "stkhdet.a_tarih DESC, " & KUL.tfrm & "cari.a_kod"
                        TT = eyaz.SQL_TABLO(SQL1, "VERI", True, True, True)
                        Dim FAR As New FR_Goster
                        FAR.R_TUR = "DATA"
                        FAR.R_DOSYA = "r_stok_har.frx"
                        FAR.R_VERI = TT
                        FAR.R_SQL = ""
                        FAR.MdiParent = genel.F_ANA
                        FAR.Show()
                        eyaz.FARE(Me, 0)
                        Exit Sub
                    ' Printing the LX_TUMCIKIS list uses the 'Satış Hareketleri' title and a_deger
                    ' = -1, with stkhmas inner-joined and cari left-outer-joined, like the list
                    ' itself.
                    Case LX_TUMCIKIS
                        SQL1 = ""
                        SQL1 = SQL1 & "SELECT " & KUL.tper & "stkhdet.a_tarih As Tarih, " & KUL.tper & "maxid.a_adi As Evrak_Adi, " & KUL.tper & "stkhmas.a_kod As Evrak_No, " & KUL.tper & "stkhmas.a_bno As Belge_No, " & KUL.tfrm & "cari.a_kod AS Musteri_Kodu, "
                        SQL1 = SQL1 & " " & KUL.tfrm & "cari.a_adi AS Musteri_Adi, " & KUL.tper & "stkhdet.a_mik As Miktar, " & KUL.tper & "stkhdet.a_brmfiy As Birim_Fiyat, " & KUL.tper & "stkhdet.a_tutar As Tutar, " & KUL.tper & "stkhdet.a_isk As Iskonto_Orani, "
                        SQL1 = SQL1 & " 'Satış Hareketleri' As Baslik , N'" & Replace(TextBox61.Text, "'", "''") & "' As BTAR, N'" & Replace(TextBox62.Text, "'", "''") & "' As STAR, N'" & Replace(KUL.FIRAD, "'", "''") & "' As Firma, "
                        SQL1 = SQL1 & " N'" & Replace(TextBox1.Text, "'", "''") & "' As Stok_Kodu, N'" & Replace(TextBox2.Text, "'", "''") & "' As Stok_Adi"
                        SQL1 = SQL1 & " FROM " & KUL.tper & "stkhdet INNER JOIN"
                        If CheckBox16.Checked = True Then
                            SQL1 = SQL1 & " " & KUL.tper & "maxid ON " & KUL.tper & "stkhdet.a_fattur = " & KUL.tper & "maxid.a_id INNER JOIN"
                        Else
                            SQL1 = SQL1 & " " & KUL.tper & "maxid ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "maxid.a_id INNER JOIN"
                        End If
                        SQL1 = SQL1 & " " & KUL.tper & "stkhmas ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "stkhmas.a_tur AND " & KUL.tper & "stkhdet.a_id = " & KUL.tper & "stkhmas.a_id LEFT OUTER JOIN "
                        SQL1 = SQL1 & " " & KUL.tfrm & "cari ON " & KUL.tper & "stkhmas.a_cari_id = " & KUL.tfrm & "cari.a_id "
                        SQL1 = SQL1 & " WHERE (" & KUL.tper & "maxid.a_deger = - 1) AND (" & KUL.tper & "stkhdet.a_tarih BETWEEN N'" & Replace(TTAR.TR2UK(TextBox61.Text), "'", "''") & "' AND N'" & Replace(TTAR.TR2UK(TextBox62.Text), "'", "''") & "')"
                        SQL1 = SQL1 & " " & STIP
                        If TextBox63.Text <> "" Then
                            SQL1 = SQL1 & " AND (" & KUL.tfrm & "cari.a_kod = N'" & Replace(TextBox63.Text, "'", "''") & "')"
                        End If
                        SQL1 = SQL1 & " " & ALTS
                        SQL1 = SQL1 & " ORDER BY " & KUL.tper & "stkhdet.a_tarih DESC, " & KUL.tfrm & "cari.a_kod"
                        TT = eyaz.SQL_TABLO(SQL1, "VERI", True, True, True)
                        Dim FAR As New FR_Goster
                        FAR.R_TUR = "DATA"
                        FAR.R_DOSYA = "r_stok_har.frx"
                        FAR.R_VERI = TT
                        FAR.R_SQL = ""
                        FAR.MdiParent = genel.F_ANA
                        FAR.Show()
                        eyaz.FARE(Me, 0)
                        Exit Sub
                End Select
        End Select
        ' Reached by every list branch and by any action or caption with no matching case; it
        ' selects the first page of TabControl3.
        TabControl3.SelectedIndex = 0
    End Sub

#End Region

End Class
