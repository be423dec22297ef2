' Adds package components to an invoice and lists quote and order lines that can be pulled into
' it. paket_stok reads one invoice line, either from the saved line table or from the selected
' grid row. It then finds the component rows tied to that line's stock id and inserts them as new
' invoice lines, in one SQL batch that also reprices the package line. TEKLIF_BUL and SIP_BUL only
' select: each builds a filtered query from the form's combos, text boxes and XGrid1's current
' row, then binds the result to XGrid3 or XGrid2. All three read shared form state (FTUR.Tag,
' K_ID.Text, TextBox19.Tag, XGrid1), so the invoice header and current line must be set before any
' of them is called.
Imports eyaz.eyazdll4

Partial Public Class FATURA_SAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sira is the a_sira of the package line on the current invoice. It is written as a_refsira on
    ''' every inserted component, which is how the later sum finds them.
    ''' </summary>
    Public Sub paket_stok(ByVal sira As Long, Optional ByVal gridKullanma As Boolean = False)
        Dim sqlcumle As String
        Dim st As New DataTable
        Dim ay As String
        Dim sayi As Integer
        Dim sid As String, skdvo As String, sdovkur As String, sdovtur As String, sisko As String, sfiyat As String
        Dim SMASEK As String = String.Empty
        sayi = 0
        If gridKullanma Then
            ' This path reads the line from the database, so the line must already be saved;
            ' Rows(0) is read without checking the row count.
            sqlcumle = " SELECT a_stok_id, a_did,a_dkur,a_kdv,a_isk,a_brmfiy from " & KUL.tper & "stkcdet where a_fattur=" & FTUR.Tag.ToString
            sqlcumle &= " and a_fatid=" & K_ID.Text & " and a_sira=" & sira.ToString
            st = SQL_TABLO_2005(sqlcumle)
            sid = st.Rows(0)(0).ToString   ' a_stok_id
            sdovtur = st.Rows(0)(1).ToString   ' a_did
            sdovkur = st.Rows(0)(2).ToString   ' a_dkur
            skdvo = st.Rows(0)(3).ToString   ' a_kdv
            sisko = st.Rows(0)(4).ToString     ' a_isk
            sfiyat = st.Rows(0)(5).ToString    ' a_brmfiy
            st = New DataTable
        Else
            ' On this path sira is not read from the row, so the caller must pass the a_sira of
            ' the selected line, since the components and the repricing are tied to it.
            sid = XGrid1.X_NULA(XGrid1.Sec_Sat, "sid")
            sdovtur = XGrid1.X_NULA(XGrid1.Sec_Sat, "sdovtur")
            sdovkur = XGrid1.X_NULA(XGrid1.Sec_Sat, "sdovkur")
            skdvo = XGrid1.X_NULA(XGrid1.Sec_Sat, "skdvo")
            sisko = XGrid1.X_NULA(XGrid1.Sec_Sat, "sisko")
            sfiyat = XGrid1.X_NULA(XGrid1.Sec_Sat, "sfiyat")
        End If
        ' Component rows are those whose master a_cari_id equals the line's stock id and whose
        ' a_pakettur is 0. Each gives a stock id, quantity, unit price, and the stock's name and
        ' unit. With zero rows the loop never runs and nothing is written.
        sqlcumle = " select UD.a_stok_id,UD.a_mik,UD.a_brmfiy,(select x.a_adi from " & KUL.tfrm & "stok as x where x.a_id=UD.a_stok_id ) as sadi, "
        sqlcumle &= " (select x.a_birim from " & KUL.tfrm & "stok as x where x.a_id=UD.a_stok_id ) as sbrm "
        sqlcumle &= " from " & KUL.tper & "uagacmas UM INNER JOIN " & KUL.tper & "uagacdet UD on UM.a_id=UD.a_id and UM.a_tur=UD.a_tur"
        sqlcumle &= " where UM.a_cari_id=" & sid & " AND UM.a_pakettur=0 "
        st = SQL_TABLO_2005(sqlcumle)
        sqlcumle = String.Empty
        ' Each row becomes one SELECT of literal values, joined by UNION ALL, so a single INSERT
        ' ... SELECT adds every component. {0} and {1} stay placeholders until the String.Format
        ' at the end.
        For sayi = 0 To st.Rows.Count - 1
            sqlcumle &= vbNewLine & " Select "
            sqlcumle &= " {0} as a_tur,"
            sqlcumle &= " {1} as a_id,"
            ' @ilktali starts one past the highest existing a_sira, so components number on after
            ' the last line: with a last line of 5 and three components they become 6, 7 and 8.
            sqlcumle &= " (@ilktali +" & sayi.ToString & ") as a_sira,"
            sqlcumle &= " N'" & TTAR.TR2UK(TextBox5.Text).Replace("'", "''") & "' as a_tarih,"
            sqlcumle &= " " & Val(TextBox19.Tag) & " as a_cari_id,"
            sqlcumle &= " " & st.Rows(sayi)("a_stok_id") & " as a_stok_id,"
            sqlcumle &= " " & Val(TextBox12.Tag) & " as a_ambar_id,"
            ' The quantity is copied as stored on the component row, not multiplied by the package
            ' quantity; tax rate, currency, rate and discount come from the package line.
            sqlcumle &= " " & st.Rows(sayi)("a_mik").ToString & " as a_mik,"
            sqlcumle &= " " & st.Rows(sayi)("a_brmfiy") & " as a_brmfiy,"
            sqlcumle &= " " & skdvo.ToString & " as a_kdv,"
            ' Quotes are doubled for the SQL literal. Braces are doubled so the final
            ' String.Format leaves them as single braces instead of reading them as placeholders.
            sqlcumle &= " N'" & st.Rows(sayi)("sadi").ToString.Replace("'", "''").Replace("{", "{{").Replace("}", "}}") & "' as a_ack,"
            sqlcumle &= " " & 0 & " as a_otv,"
            sqlcumle &= " " & 0 & " as a_otvtut,"
            sqlcumle &= " " & 0 & " as a_oivy,"
            sqlcumle &= " " & 0 & " as a_oivt,"
            sqlcumle &= " 0 as a_bloke,"
            sqlcumle &= " 0 as a_kesin,"
            sqlcumle &= " {0} as a_fattur,"
            sqlcumle &= " {1} as a_fatid,"
            sqlcumle &= " " & 1 & " as a_sbrmcrp,"
            sqlcumle &= " '" & st.Rows(sayi)("sbrm").ToString.Replace("'", "''").Replace("{", "{{").Replace("}", "}}") & "' as a_sbrm,"
            sqlcumle &= " " & 0 & " as a_indirim,"
            sqlcumle &= " 0 as a_gsisko,"
            sqlcumle &= " " & sdovtur & " as a_did,"
            sqlcumle &= " " & sdovkur & " as a_dkur, "
            sqlcumle &= " " & sira & " as a_refsira,"
            sqlcumle &= "  'SPK' as a_reftur, "
            sqlcumle &= " " & sisko & " as a_isk,"
            sqlcumle &= " 0 as a_isk1,"
            sqlcumle &= " 0 as a_isk2,"
            sqlcumle &= " 0 as a_isk3,"
            sqlcumle &= " 0 as a_isk4,"
            sqlcumle &= " 0 as a_isk5 " & vbNewLine & " UNION ALL"
            ' Math.Min(sayi, 1) adds 0 on the first row and 1 after, so the counter steps 6, 7, 8
            ' in the example above. Each EXEC therefore recalculates exactly one inserted line.
            SMASEK &= " SET @ilktali = (@ilktali+" & Math.Min(sayi, 1).ToString & ") "
            SMASEK &= " EXEC KalemDegerGuncelle @TFRM='" & KUL.tfrm & "', @BTUR={0},@BID={1},@BSIRA=@ilktali " & vbNewLine
            ' The batch is assembled and run only on the last row, once every SELECT has been
            ' collected.
            If sayi = st.Rows.Count - 1 Then
                ay = " BEGIN TRAN " & vbNewLine
                ' The counter is declared after BEGIN TRAN, so the highest a_sira is read inside
                ' the same transaction as the insert.
                ay &= " DECLARE @ilktali INT SET @ilktali = (Select max(x.a_sira) from " & KUL.tper & "stkcdet x where x.a_fattur={0} and x.a_fatid={1})+1"
                ay &= " INSERT INTO " & KUL.tper & "stkcdet (a_tur,a_id,a_sira,a_tarih,a_cari_id,a_stok_id,a_ambar_id,a_mik,a_brmfiy,a_kdv,a_ack, "
                ay &= " a_otv,a_otvtut,a_oivy,a_oivt,a_bloke,a_kesin,a_fattur,a_fatid,a_sbrmcrp,a_sbrm,a_indirim,a_gsisko,a_did,a_dkur,a_refsira,a_reftur,a_isk, "
                ay &= " a_isk1,a_isk2,a_isk3,a_isk4,a_isk5 ) "
                ' Substring drops the last 9 characters, the trailing UNION ALL, leaving a valid
                ' SELECT list; the per-line EXECs follow the INSERT.
                sqlcumle = ay & sqlcumle.Substring(0, sqlcumle.Length - 9) & SMASEK
                ' The package line is recalculated twice. The first pass has a_reftur cleared and
                ' uses a unit price derived from its components; the second has a_reftur back at
                ' 'SPK' and uses the price the line had before (sfiyat).
                sqlcumle &= vbNewLine & " UPDATE " & KUL.tper & "stkcdet SET a_reftur=null where a_fattur={0} and a_fatid={1} and a_sira={2} " & vbNewLine
                ' @PKTBFIY is the components' total of a_tutar + a_isktut - a_kdvtut divided by
                ' the package line's a_mik. Components summing to 300 on a package quantity of 2
                ' give 150; a quantity of 0 makes the division fail.
                sqlcumle &= " DECLARE @PKTBFIY FLOAT SET @PKTBFIY = (select (select SUM(x.a_tutar+ x.a_isktut - x.a_kdvtut) "
                sqlcumle &= " from " & KUL.tper & "stkcdet x where x.a_fattur=cd.a_fattur and x.a_fatid=cd.a_fatid and x.a_refsira=cd.a_sira ) / a_mik as BFYT "
                sqlcumle &= " from " & KUL.tper & "stkcdet cd where a_fattur={0} and a_fatid={1} and a_sira={2})" & vbNewLine
                sqlcumle &= " EXEC KalemDegerGuncelle @TFRM='" & KUL.tfrm & "', @BTUR={0},@BID={1},@BSIRA={2},@a_brmfiy=@PKTBFIY"
                sqlcumle &= vbNewLine & " UPDATE " & KUL.tper & "stkcdet SET a_reftur='SPK' where a_fattur={0} and a_fatid={1} and a_sira={2} "
                sqlcumle &= " EXEC KalemDegerGuncelle @TFRM='" & KUL.tfrm & "', @BTUR={0},@BID={1},@BSIRA={2},@a_brmfiy=" & sfiyat
                sqlcumle &= " COMMIT TRAN"
                ' Fills {0} with the type, {1} with the invoice id and {2} with the package line
                ' number everywhere, then sends the whole transaction as one SQL_KOS call.
                sqlcumle = String.Format(sqlcumle, FTUR.Tag, K_ID.Text, sira)
                SQL_KOS(sqlcumle)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Does nothing while GroupBox9 is hidden. Otherwise it lists confirmed lines from the
    ''' KUL.tfrm-prefixed tables, joined to stock and account data, and binds them to XGrid3.
    ''' </summary>
    Public Sub TEKLIF_BUL()
        Dim sat As String = ""
        Dim dosya As New DataTable

        If GroupBox9.Visible = False Then Exit Sub
        sat = ""
        sat = "SELECT "
        sat = sat + " " + KUL.tfrm + "Teklifdet.a_tur, "
        sat = sat + " " + KUL.tfrm + "Teklifdet.a_id, "
        sat = sat + " " + KUL.tfrm + "Teklifdet.a_sira, "
        sat = sat + " " + KUL.tfrm + "Teklifdet.a_tarih AS tarih, " + KUL.tfrm + "stok.a_kod AS skod, " + KUL.tfrm + "stok.a_adi AS sadi, " + KUL.tfrm + "Teklifdet.a_mik AS miktar, "
        sat = sat + " " + KUL.tfrm + "cari.a_kod AS ckod, "

        sat = sat + " " + KUL.tfrm + "cari.a_adi AS cadi, " + KUL.tfrm + "yazar.a_adi AS yazar, " + KUL.tfrm + "yayinevi.a_adi AS yayinevi,"
        sat = sat + " " + KUL.tfrm + "Teklifdet.a_ack, "
        sat = sat + " " + KUL.tfrm + "Teklifdet.a_brmfiy, " + KUL.tfrm + "Teklifdet.a_kdv, " + KUL.tfrm + "Teklifdet.a_isk, "
        sat = sat + " " + KUL.tfrm + "Teklifmas.a_kod, "
        sat = sat + " " + KUL.tfrm + "Teklifmas.a_bno "
        sat = sat + " FROM         " & KUL.tfrm & "Teklifdet INNER JOIN"
        sat = sat + " " & KUL.tfrm & "Teklifmas ON " + KUL.tfrm + "Teklifdet.a_tur = " + KUL.tfrm + "Teklifmas.a_tur AND " + KUL.tfrm + "Teklifdet.a_id = " + KUL.tfrm + "Teklifmas.a_id INNER JOIN"
        sat = sat + " " & KUL.tfrm & "stok ON " + KUL.tfrm + "Teklifdet.a_stok_id = " + KUL.tfrm + "stok.a_id INNER JOIN"
        sat = sat + " " & KUL.tfrm & "cari ON " + KUL.tfrm + "Teklifdet.a_cari_id = " + KUL.tfrm + "cari.a_id LEFT OUTER JOIN"
        ' The left joins keep lines whose stock has no yayinevi or yazar row; those columns are
        ' then null.
        sat = sat + " " & KUL.tfrm & "yayinevi ON " + KUL.tfrm + "stok.a_yayinevi = " + KUL.tfrm + "yayinevi.a_id LEFT OUTER JOIN"
        sat = sat + " " & KUL.tfrm & "yazar ON " + KUL.tfrm + "stok.a_yazar = " + KUL.tfrm + "yazar.a_id"

        ' ComboBox1's text is compared with dictionary translations, so the type filter follows
        ' the user's language: one choice selects type 38, the other 39.
        If ComboBox1.Text = Sozlukde_Bul("Alınan", L_LISAN) Then sat = sat + " WHERE  (" + KUL.tfrm + "Teklifdet.a_tur = 38) "
        If ComboBox1.Text = Sozlukde_Bul("Verilen", L_LISAN) Then sat = sat + " WHERE  (" + KUL.tfrm + "Teklifdet.a_tur = 39) "
        sat = sat + "  AND (" + KUL.tfrm + "Teklifmas.a_kesin = 1 )"
        ' Index 0 filters by the stock of XGrid1's current row, 1 by the account in TextBox19.Tag,
        ' and 2 by both; other indexes add nothing. Indexes 0 and 2 need XGrid1 to have a current
        ' cell.
        If ComboBox24.SelectedIndex = 0 Then sat = sat + " AND (" + KUL.tfrm + "Teklifdet.a_stok_id = " & NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "sid") & ") "
        If ComboBox24.SelectedIndex = 1 Then sat = sat + " AND (" + KUL.tfrm + "Teklifdet.a_cari_id = " & Val(TextBox19.Tag) & ")"
        If ComboBox24.SelectedIndex = 2 Then
            sat = sat + " AND (" + KUL.tfrm + "Teklifdet.a_stok_id = " & NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "sid") & ") "
            sat = sat + " AND (" + KUL.tfrm + "Teklifdet.a_cari_id = " & Val(TextBox19.Tag) & ")"
        End If

        sat = sat + " ORDER BY " + KUL.tfrm + "Teklifdet.a_tarih"
        dosya = SQL_TABLO(sat, "teklif", False, False, False)
        XGrid3.DataSource = dosya
    End Sub

    ''' <summary>
    ''' Does nothing while GroupBox4 is hidden. Otherwise it follows TEKLIF_BUL's pattern over the
    ''' KUL.tper-prefixed tables, adding open quantities, currency, discounts and warehouse, and
    ''' binds to XGrid2.
    ''' </summary>
    Public Sub SIP_BUL()
        Dim sat As String = ""
        Dim dosya As New DataTable

        If GroupBox4.Visible = False Then Exit Sub
        sat = ""
        sat = "SELECT "
        sat = sat + " " & KUL.tper & "sipdet.a_tur, "
        sat = sat + " " & KUL.tper & "sipdet.a_id, "
        sat = sat + " " & KUL.tper & "sipdet.a_sira, "
        sat = sat + " " & KUL.tper & "sipdet.a_tarih AS tarih, " & KUL.tfrm & "stok.a_kod AS skod, " & KUL.tfrm & "stok.a_adi AS sadi, " & KUL.tper & "sipdet.a_mik AS miktar, "
        ' kalan is a_mik minus a_kapamik: 10 ordered with 4 closed shows 6.
        sat = sat + " " & KUL.tper & "sipdet.a_kapamik AS kapanan, " & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik AS kalan, " & KUL.tfrm & "cari.a_kod AS ckod, "

        sat = sat + " " & KUL.tfrm & "cari.a_adi AS cadi, " & KUL.tfrm & "yazar.a_adi AS yazar, " & KUL.tfrm & "yayinevi.a_adi AS yayinevi,"
        sat = sat + " " & KUL.tper & "sipdet.a_tel, " & KUL.tper & "sipdet.a_ack, "
        sat = sat + " " & KUL.tper & "sipdet.a_brmfiy, " & KUL.tper & "sipdet.a_kdv, " & KUL.tper & "sipdet.a_isk, "
        sat = sat + " " & KUL.tper & "sipmas.a_kod, "
        sat = sat + " " & KUL.tper & "sipmas.a_bno ,"
        sat = sat + " " & KUL.tper & "sipdet.a_did, "
        sat = sat + " " & KUL.tper & "sipdet.a_dkur,"
        sat = sat + " " & KUL.tper & "sipdet.a_gsisko,"
        ' a_tutar here is quantity times unit price, before any discount.
        sat = sat + " " & KUL.tper & "sipdet.a_mik * " & KUL.tper & "sipdet.a_brmfiy  as a_tutar,"
        sat = sat + " " & KUL.tper & "sipdet.a_isk1,"
        sat = sat + " " & KUL.tper & "sipdet.a_isk2,"
        sat = sat + " " & KUL.tper & "sipdet.a_isk3,"
        sat = sat + " " & KUL.tper & "sipdet.a_isk4,"
        sat = sat + " " & KUL.tper & "sipdet.a_isk5,"
        sat = sat + " " & KUL.tper & "sipdet.a_ambar_id,"
        sat = sat + " " & KUL.tper & "sipmas.a_cambar_id,"
        sat = sat + " " & KUL.tfrm & "ambar.a_adi as a_ambar_adi,"
        sat = sat + " " & KUL.tper & "sipmas.a_ack As GACK,"
        sat = sat + " " & KUL.tper & "sipmas.a_kur_guncelle As KURGUNCEL, "
        sat = sat + " " & KUL.tper & "sipdet.a_sbrm,"
        sat = sat + " " & KUL.tper & "sipdet.a_sbrmcrp,"
        sat = sat + " " & KUL.tper & "sipdet.a_sbrmfiy,"
        sat = sat + " " & KUL.tper & "sipdet.a_reftur"
        sat = sat + " FROM         " & KUL.tper & "sipdet INNER JOIN"
        sat = sat + " " & KUL.tper & "sipmas ON " + KUL.tper + "sipdet.a_tur = " + KUL.tper + "sipmas.a_tur AND " + KUL.tper + "sipdet.a_id = " + KUL.tper + "sipmas.a_id INNER JOIN"
        sat = sat + " " & KUL.tfrm & "stok ON " + KUL.tper + "sipdet.a_stok_id = " + KUL.tfrm + "stok.a_id INNER JOIN"
        sat = sat + " " & KUL.tfrm & "cari ON " + KUL.tper + "sipdet.a_cari_id = " + KUL.tfrm + "cari.a_id LEFT OUTER JOIN"
        sat = sat + " " & KUL.tfrm & "yayinevi ON " + KUL.tfrm + "stok.a_yayinevi = " + KUL.tfrm + "yayinevi.a_id LEFT OUTER JOIN"
        sat = sat + " " & KUL.tfrm & "yazar ON " + KUL.tfrm + "stok.a_yazar = " + KUL.tfrm + "yazar.a_id LEFT OUTER JOIN"
        sat = sat + " " & KUL.tfrm & "ambar ON " & KUL.tper & "sipdet.a_ambar_id  = " + KUL.tfrm + "ambar.a_id "
        ' For type 33 only lines with a null a_refsira are listed; type 34 has no such condition.
        If ComboBox21.Text = Sozlukde_Bul("Alınan", L_LISAN) Then sat = sat + " WHERE  (" + KUL.tper + "sipdet.a_tur = 33) and (a_refsira is null) "
        If ComboBox21.Text = Sozlukde_Bul("Verilen", L_LISAN) Then sat = sat + " WHERE  (" + KUL.tper + "sipdet.a_tur = 34) "
        If ComboBox21.Text = "" Then sat = sat + " WHERE  (" + KUL.tper + "sipdet.a_tur = -1453) "  ' buraya dokunma tur -1 olsa bütün satısın bağlanmas durumu bozuluyor.. SIP_BUL yu sadece listeleme sırasınd kullandığımzdan ve tie true fals yallolduğundan incelenmiştir ve burada önceki turuma dokunulmadan kaldığı görülmüştür
        ' BETWEEN includes both end dates. Both pass through TR2UK and have quotes doubled before
        ' being placed in the literal.
        sat = sat + " AND (" + KUL.tper + "sipmas.a_tarih BETWEEN '" + TTAR.TR2UK(TbTarih5.TextBox1.Text).Replace("'", "''") + "' AND '" + TTAR.TR2UK(TbTarih6.TextBox1.Text).Replace("'", "''") + "' )"
        sat = sat + "  AND (" + KUL.tper + "sipmas.a_kesin = 1 )"
        sat = sat + " AND (" + KUL.tper + "sipmas.a_kapat =0 )"
        ' RadioButton1 keeps lines with quantity still open, such as the 10/4 line, and
        ' RadioButton2 keeps only fully closed ones. RadioButton3 adds no condition and shows
        ' both.
        If RadioButton1.Checked = True Then sat = sat + " AND (" + KUL.tper + "sipdet.a_mik - " + KUL.tper + "sipdet.a_kapamik > 0) "
        If RadioButton2.Checked = True Then sat = sat + " AND (" + KUL.tper + "sipdet.a_mik - " + KUL.tper + "sipdet.a_kapamik = 0) "
        If RadioButton3.Checked = True Then
        End If
        If ComboBox5.SelectedIndex = 0 Then sat = sat + " AND (" + KUL.tper + "sipdet.a_stok_id = " & NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "sid") & ") "
        If ComboBox5.SelectedIndex = 1 Then sat = sat + " AND (" + KUL.tper + "sipdet.a_cari_id = " & Val(TextBox19.Tag) & ")"
        If ComboBox5.SelectedIndex = 2 Then
            sat = sat + " AND (" + KUL.tper + "sipdet.a_stok_id = " & NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "sid") & ") "
            sat = sat + " AND (" + KUL.tper + "sipdet.a_cari_id = " & Val(TextBox19.Tag) & ")"
        End If
        ' A barcode search needs an exact match, while a name search matches any name starting
        ' with the text. Any other ComboBox22 choice adds no filter.
        If CheckBox4.Checked = True Then
            If TextBox31.Text <> "" Then
                Select Case ComboBox22.Text
                    Case Sozlukde_Bul("Barkod", L_LISAN)
                        sat = sat + " AND (" + KUL.tfrm + "stok.a_barkod = N'" + TextBox31.Text.Replace("'", "''") + "')"
                    Case Sozlukde_Bul("Adı", L_LISAN)
                        sat = sat + " AND (" + KUL.tfrm + "stok.a_adi Like N'" + TextBox31.Text.Replace("'", "''") + "%')"
                End Select
            End If
        End If
        sat = sat + " ORDER BY " & KUL.tper & "sipdet.a_tarih," & KUL.tper & "sipdet.a_sirano"
        dosya = SQL_TABLO(sat, "siparis", False, False, False)
        XGrid2.DataSource = dosya
        ' When a search finds exactly one line, the search box is cleared and focus moves to the
        ' first row's a_tur column, ready for the next entry. With zero or several matches the
        ' text stays.
        If CheckBox4.Checked = True Then
            If TextBox31.Text <> "" Then
                If dosya.Rows.Count = 1 Then
                    TextBox31.Text = ""
                    Me.XGrid2.GridView1.FocusedRowHandle = 0
                    Me.XGrid2.GridView1.FocusedColumn = Me.XGrid2.GridView1.Columns("a_tur")
                End If
            End If
        End If
    End Sub
End Class
