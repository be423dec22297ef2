' Lists confirmed, still-open order lines in DGV2 and copies the rows the user selects into the
' document grid XGrid1, tying each copied line back to its order line. SIP_BUL builds one SELECT
' from the GroupBox4 filters (cut-off date in TextBox5, the three quantity radio buttons and the
' ComboBox5 scope) and binds the result to DGV2. Button25 walks the selected DGV2 rows and may
' re-read exchange-rate-updated lines. For each row it fills a grid row, copies linked detail
' lines or writes a sipbag link, and raises the order's closed quantity. It then re-runs SIP_BUL
' so the list matches the new quantities.
Imports eyaz

Partial Public Class IRSALIYE_SAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the order-line query from the current filter controls and replaces DGV2's data with
    ''' the result; every filter handler below funnels into this method.
    ''' </summary>
    Sub SIP_BUL()
        Dim SQL As String = ""
        Dim talo As New DataTable

        ' While the panel is hidden, filter-change events do not run the query.
        If GroupBox4.Visible = False Then Exit Sub
        SQL = ""
        SQL = "SELECT "
        ' Order tables take the KUL.tper prefix, while stock, account, author, publisher and
        ' warehouse tables take KUL.tfrm; each prefix is joined straight onto the table name.
        SQL = SQL & " " & KUL.tper & "sipdet.a_tur, "
        SQL = SQL & " " & KUL.tper & "sipdet.a_id, "
        SQL = SQL & " " & KUL.tper & "sipdet.a_sira, "
        SQL = SQL & " " & KUL.tper & "sipdet.a_sirano, "
        SQL = SQL & " " & KUL.tper & "sipmas.a_bno ,"
        SQL = SQL & " " & KUL.tper & "sipdet.a_tarih AS tarih, " & KUL.tfrm & "stok.a_kod AS skod, " & KUL.tfrm & "stok.a_adi AS sadi, " & KUL.tper & "sipdet.a_mik AS miktar, "
        ' kalan is the open quantity, a_mik minus a_kapamik: 10 ordered with 4 already closed
        ' gives 6, and Button25 transfers exactly this amount.
        SQL = SQL & " " & KUL.tper & "sipdet.a_kapamik AS kapanan, " & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik AS kalan, " & KUL.tfrm & "cari.a_kod AS ckod, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_adi AS cadi, " & KUL.tfrm & "yazar.a_adi AS yazar, " & KUL.tfrm & "yayinevi.a_adi AS yayinevi,"
        SQL = SQL & " " & KUL.tper & "sipdet.a_tel, " & KUL.tper & "sipdet.a_ack, "
        SQL = SQL & " " & KUL.tper & "sipdet.a_brmfiy, " & KUL.tper & "sipdet.a_kdv, " & KUL.tper & "sipdet.a_isk ,"
        SQL = SQL & " " & KUL.tper & "sipdet.a_isk1, "
        SQL = SQL & " " & KUL.tper & "sipdet.a_isk2, "
        SQL = SQL & " " & KUL.tper & "sipdet.a_isk3, "
        SQL = SQL & " " & KUL.tper & "sipdet.a_isk4, "
        SQL = SQL & " " & KUL.tper & "sipdet.a_isk5 ,"
        SQL = SQL & " " & KUL.tper & "sipdet.a_ambar_id ,"
        SQL = SQL & " " & KUL.tper & "sipmas.a_cambar_id ,"
        SQL = SQL & " " & KUL.tfrm & "ambar.a_adi as a_ambar_adi ,"
        SQL = SQL & " " & KUL.tper & "sipdet.a_did, "
        SQL = SQL & " " & KUL.tper & "sipdet.a_dkur ,"
        SQL = SQL & " " & KUL.tper & "sipdet.a_tutar, "
        ' Any a_kur_guncelle value other than 1, null included, becomes 0, so Button25's "= 1"
        ' test sees a clean flag.
        SQL = SQL & " case when " & KUL.tper & "sipmas.a_kur_guncelle=1 then 1 else 0 end As KURGUNCEL, "
        SQL = SQL & " " & KUL.tper & "sipdet.a_sbrm,"
        SQL = SQL & " " & KUL.tper & "sipdet.a_sbrmcrp,"
        SQL = SQL & " " & KUL.tper & "sipdet.a_sbrmfiy,"
        SQL = SQL & " " & KUL.tper & "sipdet.a_reftur"
        ' The inner joins to stok, cari and sipmas drop lines whose stock, account or header row
        ' is missing. The left joins keep lines with no publisher, author or warehouse and leave
        ' those columns null.
        SQL = SQL & " FROM         " & KUL.tper & "sipdet INNER JOIN"
        SQL = SQL & " " & KUL.tfrm & "stok ON " & KUL.tper & "sipdet.a_stok_id = " & KUL.tfrm & "stok.a_id INNER JOIN"
        SQL = SQL & " " & KUL.tfrm & "cari ON " & KUL.tper & "sipdet.a_cari_id = " & KUL.tfrm & "cari.a_id LEFT OUTER JOIN"
        SQL = SQL & " " & KUL.tfrm & "yayinevi ON " & KUL.tfrm & "stok.a_yayinevi = " & KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
        SQL = SQL & " " & KUL.tfrm & "yazar ON " & KUL.tfrm & "stok.a_yazar = " & KUL.tfrm & "yazar.a_id INNER JOIN"
        SQL = SQL & " " & KUL.tper & "sipmas ON " & KUL.tper & "sipdet.a_tur = " & KUL.tper & "sipmas.a_tur AND " & KUL.tper & "sipdet.a_id = " & KUL.tper & "sipmas.a_id LEFT OUTER JOIN"
        SQL = SQL & " " & KUL.tfrm & "ambar ON " & KUL.tper & "sipdet.a_ambar_id = " & KUL.tfrm & "ambar.a_id"
        ' Only a_tur 33 lines are listed, and only lines with no a_refsira. Rows carrying an
        ' a_refsira are child lines that Button25 copies along with their parent in the SPK/DPK
        ' branch.
        SQL = SQL & " WHERE  (" & KUL.tper & "sipdet.a_tur = " & CStr(33L) & ") and (a_refsira is null) "
        ' Headers must be confirmed (a_kesin = 1) and not closed (a_kapat = 0).
        SQL = SQL & " AND (" & KUL.tper & "sipmas.a_kesin = 1 )"
        SQL = SQL & " AND (" & KUL.tper & "sipmas.a_kapat = 0 )"
        ' The TextBox5 date is converted by TTAR.TR2UK and has its quotes doubled before being
        ' embedded; lines dated on or before that day qualify.
        SQL = SQL & "  AND (" & KUL.tper & "sipdet.a_tarih <= '" & CStr(TTAR.TR2UK(TextBox5.Text)).Replace("'", "''") & "' )"
        ' RadioButton1 keeps lines with quantity still open, and RadioButton2 keeps fully closed
        ' ones. RadioButton3 adds no quantity condition, so all lines are shown.
        If RadioButton1.Checked Then SQL = SQL & " AND (" & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik > 0) "
        If RadioButton2.Checked Then SQL = SQL & " AND (" & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik = 0) "
        If RadioButton3.Checked Then
        End If
        ' ComboBox5 index 0 limits to the stock of the row selected in XGrid1, and index 1 to the
        ' account id in TextBox19.Tag. Index 2 applies both limits, and any other index applies
        ' neither. Val turns a non-numeric Tag into 0.
        If ComboBox5.SelectedIndex = 0 Then SQL = SQL & " AND (" & KUL.tper & "sipdet.a_stok_id = " & XGrid1.X_NULN(XGrid1.Sec_Sat(), "sid") & ") "
        If ComboBox5.SelectedIndex = 1 Then SQL = SQL & " AND (" & KUL.tper & "sipdet.a_cari_id = " & Val(TextBox19.Tag) & ")"
        If ComboBox5.SelectedIndex = 2 Then SQL = SQL & " AND (" & KUL.tper & "sipdet.a_stok_id = " & XGrid1.X_NULN(XGrid1.Sec_Sat(), "sid") & ") "
        If ComboBox5.SelectedIndex = 2 Then SQL = SQL & " AND (" & KUL.tper & "sipdet.a_cari_id = " & Val(TextBox19.Tag) & ")"

        ' Oldest date first, then line number, so the list order follows order entry.
        SQL = SQL & " ORDER BY " & KUL.tper & "sipdet.a_tarih, " & KUL.tper & "sipdet.a_sirano"

        ' The new table replaces DGV2's previous data source, and earlier row selections go with
        ' it.
        talo = SQL_TABLO(SQL, "siparis", False)
        DGV2.DataSource = talo

    End Sub
    ''' <summary>
    ''' Changing the scope re-runs the search straight away.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        SIP_BUL()
    End Sub
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

    End Sub
    ''' <summary>
    ''' RadioButton1 refreshes on Click rather than CheckedChanged, so clicking it when it is
    ''' already checked also re-queries.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        SIP_BUL()
    End Sub
    ''' <summary>
    ''' RadioButton2 and RadioButton3 refresh whenever their checked state flips.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        SIP_BUL()
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        SIP_BUL()
    End Sub
    ''' <summary>
    ''' Closes the order panel without transferring anything and returns focus to TextBox9.
    ''' </summary>
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        GroupBox4.Visible = False
        TextBox9.Focus()
    End Sub
    ''' <summary>
    ''' Transfers the selected order lines into the document, one grid row per line, and updates the
    ''' order side for each.
    ''' </summary>
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        Dim SQL As String = ""
        Dim talo As New DataTable
        Dim Fiyat As Double = 0
        Dim Dovkur As Double = 0
        Dim Sart As Double = 0
        Dim i As Long = Nothing
        Dim SS As Integer = Nothing
        Dim Fiyi_al As New X_Fiyat_Bilgi

        ' When the save button shows the XL_ONAYIPTAL caption, the message treats the document as
        ' approved and the transfer is refused.
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then
            SORU("Uyarı", "Onaylanmış Bir Belgeye Sipariş Aktarılamaz.", "T")
            Button25.Focus()
            Exit Sub
        End If

        ' A new document is saved first so it has a record before lines are linked to it. If
        ' EVRAK_EKLE fails, nothing is transferred.
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then Exit Sub
        End If

        ' The panel stays hidden during the loop and is shown again at the end. The ssio = -1 exit
        ' returns with it still hidden.
        GroupBox4.Visible = False

        i = 0
        ' A row is processed only if it is selected, its account code equals TextBox19.Text, its
        ' open quantity is positive and ST_KART.BUL finds its stock card. Any other row is skipped
        ' without a message.
        For i = 0 To DGV2.Rows.Count - 1
            If DGV2.Rows.Item(i).Selected = True Then
                If NULA(DGV2, i, "ckod") = TextBox19.Text Then
                    If NULD(DGV2, i, "kalan") > 0 Then
                        If ST_KART.BUL(NULA(DGV2, i, "skod")) Then

                            Dim sip_tur As String = NULA(DGV2, i, "a_tur")
                            Dim sip_id As String = NULA(DGV2, i, "a_id")
                            Dim sip_sira As String = NULA(DGV2, i, "a_sira")
                            Dim ssio As Integer
                            Dim ssql As String
                            Dim st As DataTable

                            ' For rate-updated orders, KurGuncelle runs first. A result of -1
                            ' stops the whole transfer, though rows already handled stay done. A
                            ' result of 0 replaces sip_sira with a subquery for the order's
                            ' highest a_sira, so the re-read picks up the newest line.
                            If NULN(DGV2, i, "KURGUNCEL") = 1 Then
                                ssio = X_Siparis.KurGuncelle(sip_tur, sip_id, TTAR.TR2UK(TextBox5.Text), sip_sira)
                                If ssio = -1 Then Exit Sub
                                If ssio = 0 Then sip_sira = " (select MAX(a_sira) from " & KUL.tper & "sipdet where a_tur=" & sip_tur & " and a_id=" & sip_id & " )"
                                ' The line is re-read, and only if exactly one row comes back are
                                ' the DGV2 cells overwritten. Quantity becomes the full a_mik with
                                ' kapanan 0, so a re-read a_mik of 8 transfers 8.
                                ssql = "select a_brmfiy,a_dkur,a_kdvtut,a_tutar,a_dtut,a_isktut,a_gsiskt,a_sbrmfiy,a_mik,a_sira,a_sbrmfiy from " & KUL.tper & "sipdet "
                                ssql = ssql & " where a_tur=" & sip_tur & " and a_id=" & sip_id & " and a_sira=" & sip_sira
                                st = SQL_TABLO(ssql)
                                If st.Rows.Count = 1 Then
                                    DGV2.Rows.Item(i).Cells("a_brmfiy").Value = st.Rows(0)("a_brmfiy")
                                    DGV2.Rows.Item(i).Cells("a_sira").Value = st.Rows(0)("a_sira")
                                    DGV2.Rows.Item(i).Cells("a_sirano").Value = st.Rows(0)("a_sira")
                                    DGV2.Rows.Item(i).Cells("miktar").Value = st.Rows(0)("a_mik")
                                    DGV2.Rows.Item(i).Cells("kapanan").Value = 0
                                    DGV2.Rows.Item(i).Cells("kalan").Value = st.Rows(0)("a_mik")
                                    DGV2.Rows.Item(i).Cells("a_dkur").Value = st.Rows(0)("a_dkur")
                                    DGV2.Rows.Item(i).Cells("a_tutar").Value = st.Rows(0)("a_tutar")
                                    DGV2.Rows.Item(i).Cells("a_sbrmfiy").Value = st.Rows(0)("a_sbrmfiy")
                                End If
                            End If

                            ' The last grid row is reused when its name cell is empty; otherwise a
                            ' new row is appended. SS is always the last row's index.
                            If XGrid1.X_NULA(XGrid1.RowCount - 1, "sadi") <> "" Then XGrid1.GridView1.AddNewRow()
                            SS = XGrid1.RowCount - 1

                            ' SW is held True around each block of programmatic cell writes and
                            ' cleared after; keep that pairing when adding writes here.
                            SW = True
                            ' T_kalem_ekle adds the item with the open quantity, and the cells are
                            ' then set explicitly from the stock card and order row.
                            T_kalem_ekle(SS, ST_KART.SKART.S01_kod, NULD(DGV2, i, "kalan"))
                            SW = False

                            SW = True
                            XGrid1.GridView1.SetRowCellValue(SS, "sid", ST_KART.SKART.S00_id)
                            ' The line number is the grid row index.
                            XGrid1.GridView1.SetRowCellValue(SS, "sirano", SS)
                            XGrid1.GridView1.SetRowCellValue(SS, "skod", ST_KART.SKART.S01_kod)
                            XGrid1.GridView1.SetRowCellValue(SS, "sadi", ST_KART.SKART.S02_adi)

                            XGrid1.GridView1.SetRowCellValue(SS, "smik", NULD(DGV2, i, "kalan"))
                            XGrid1.GridView1.SetRowCellValue(SS, "sbrm", ST_KART.SKART.S03_birim)

                            Dim dovf As DataTable
                            ' For a foreign-currency line, the most recent a_spsatis rate for that
                            ' currency is fetched from tbl_dovkur.
                            If NULN(DGV2, i, "a_did") <> 0 Then
                                dovf = New DataTable
                                SQL = "SELECT TOP (1) a_spsatis AS a_kur"
                                SQL = SQL & " FROM tbl_dovkur"
                                SQL = SQL & " WHERE(a_did = " & NULN(DGV2, i, "a_did") & ")"
                                SQL = SQL & " ORDER BY a_tarih DESC"
                                dovf = SQL_TABLO(SQL, "T", False)
                                ' If today's rate is higher than the order's, the price is
                                ' rescaled: price 300 at rate 30 with a current rate of 32 gives
                                ' 300 / 30 * 32 = 320 at rate 32. Otherwise the order's price and
                                ' rate are kept.
                                If NULD(dovf, 0, "a_kur") > NULD(DGV2, i, "a_dkur") Then
                                    Fiyat = (NULD(DGV2, i, "a_brmfiy") / NULD(DGV2, i, "a_dkur")) * NULD(dovf, 0, "a_kur")
                                    Dovkur = NULD(dovf, 0, "a_kur")
                                Else
                                    Fiyat = NULD(DGV2, i, "a_brmfiy")
                                    Dovkur = NULD(DGV2, i, "a_dkur")
                                End If
                                XGrid1.GridView1.SetRowCellValue(SS, "sfiyat", Fiyat)
                            Else
                                ' Local-currency lines (a_did 0) keep the order price with a rate
                                ' of 1.
                                XGrid1.GridView1.SetRowCellValue(SS, "sfiyat", NULD(DGV2, i, "a_brmfiy"))
                                Fiyat = NULD(DGV2, i, "a_brmfiy")
                                Dovkur = 1
                            End If

                            ' VAT and discount percentages are carried over unchanged from the
                            ' order line.
                            XGrid1.GridView1.SetRowCellValue(SS, "skdvo", NULD(DGV2, i, "a_kdv"))
                            XGrid1.GridView1.SetRowCellValue(SS, "sisko", NULD(DGV2, i, "a_isk"))

                            XGrid1.GridView1.SetRowCellValue(SS, "sisko", NULD(DGV2, i, "a_isk"))
                            XGrid1.GridView1.SetRowCellValue(SS, "sisko1", NULD(DGV2, i, "a_isk1"))
                            XGrid1.GridView1.SetRowCellValue(SS, "sisko2", NULD(DGV2, i, "a_isk2"))
                            XGrid1.GridView1.SetRowCellValue(SS, "sisko3", NULD(DGV2, i, "a_isk3"))
                            XGrid1.GridView1.SetRowCellValue(SS, "sisko4", NULD(DGV2, i, "a_isk4"))
                            XGrid1.GridView1.SetRowCellValue(SS, "sisko5", NULD(DGV2, i, "a_isk5"))
                            XGrid1.GridView1.SetRowCellValue(SS, "sdovtur", NULN(DGV2, i, "a_did"))
                            XGrid1.GridView1.SetRowCellValue(SS, "sdovkur", Dovkur)
                            ' The currency code shown is looked up from tbl_doviz by a_did.
                            XGrid1.GridView1.SetRowCellValue(SS, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", NULN(DGV2, i, "a_did")))
                            XGrid1.GridView1.SetRowCellValue(SS, "a_reftur", NULA(DGV2, i, "a_reftur"))
                            ' The amount is the possibly rescaled price times the open quantity,
                            ' so 320 × 5 gives 1600.
                            XGrid1.GridView1.SetRowCellValue(SS, "stutar", Fiyat * NULD(DGV2, i, "kalan"))
                            XGrid1.GridView1.SetRowCellValue(SS, "sabirim", NULA(DGV2, i, "a_sbrm"))
                            XGrid1.GridView1.SetRowCellValue(SS, "sbrmcarp", NULD(DGV2, i, "a_sbrmcrp"))
                            ' Secondary-unit quantity is the open quantity divided by the unit
                            ' factor, so 12 with a factor of 6 gives 2.
                            XGrid1.GridView1.SetRowCellValue(SS, "sbrmmik", NULD(DGV2, i, "kalan") / NULD(DGV2, i, "a_sbrmcrp"))
                            XGrid1.GridView1.SetRowCellValue(SS, "sbrmfiy", NULD(DGV2, i, "a_sbrmfiy"))


                            ' A header-level warehouse (a_cambar_id) takes precedence over the
                            ' line's own, and its name is looked up. Otherwise the line's
                            ' warehouse and its joined name are used.
                            If NULD(DGV2, i, "a_cambar_id") <> 0 Then
                                XGrid1.GridView1.SetRowCellValue(SS, "a_ambar_id", NULD(DGV2, i, "a_cambar_id"))
                                XGrid1.GridView1.SetRowCellValue(SS, "a_ambar_adi", VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", NULD(DGV2, i, "a_cambar_id")))
                            Else
                                XGrid1.GridView1.SetRowCellValue(SS, "a_ambar_id", NULD(DGV2, i, "a_ambar_id"))
                                XGrid1.GridView1.SetRowCellValue(SS, "a_ambar_adi", NULA(DGV2, i, "a_ambar_adi"))
                            End If

                            SW = False

                            Dim rsira As String
                            Dim rnum As String

                            ' Stock cards with reference type "A" go through Siparis_Detay_Ekle.
                            ' Lines tagged SPK or DPK instead have their child order lines copied
                            ' straight into the document's detail table. Any other line gets
                            ' neither.
                            If ST_KART.SKART.S43_a_reftip = "A" Then
                                Siparis_Detay_Ekle(NULN(DGV2, i, "a_tur"), NULN(DGV2, i, "a_id"), NULN(DGV2, i, "a_sira"), NULN(XGrid1, SS, "sira"), Val(FTUR.Tag), Val(K_ID.Text), TextBox7.Text, TextBox8.Text, Val(TextBox19.Tag), Val(TextBox12.Tag), Val(CB_IS_SUBE.SelectedValue))

                            ElseIf NULA(DGV2, i, "a_reftur") = "SPK" Or NULA(DGV2, i, "a_reftur") = "DPK" Then
                                ' Copied child lines are numbered after the new grid row: with row
                                ' sira 4 and three children, ROW_NUMBER in a_sira order gives 5, 6
                                ' and 7.
                                rsira = NULN(XGrid1, SS, "sira").ToString()
                                rnum = rsira & " + " & "ROW_NUMBER() OVER (ORDER BY a_sira) "
                                SQL = " INSERT INTO [dbo].[tbl_001_01_stkcdet]"
                                SQL = SQL & " ([a_tur],[a_id],[a_sira],[a_sirano],[a_tarih],[a_cari_id],[a_stok_id],[a_ambar_id],[a_mik],[a_brmfiy],"
                                SQL = SQL & " [a_kdv],[a_kdvtut],[a_isk],[a_isk1],[a_isk2],[a_isktut],[a_tutar],[a_ack],[a_durum],[a_perid],[a_atar],[a_bloke],"
                                SQL = SQL & " [a_kesin],[a_did],[a_dtut],[a_dkur],[a_indirim],[a_isk3],[a_isk4],[a_isk5],[a_fattur],[a_fatid],[a_sbrm],"
                                SQL = SQL & " [a_sbrmcrp],[a_sbrmmik],[a_sbrmfiy],[a_gsisko],[a_gsiskt],[a_refsira],[a_sube_id],[a_asorti_id],[a_asorti_mik],"
                                SQL = SQL & " [a_barkod],[a_reftur])"
                                SQL = SQL & " "
                                ' Each copy takes the document's type and id, the TextBox5 date
                                ' and a null a_sirano. a_fattur and a_fatid are set to the
                                ' document, and all other columns come from the source line.
                                SQL = SQL & "      SELECT " & FTUR.Tag.ToString() & " as a_tur ," & Val(K_ID.Text) & " as a_id," & rnum & " as a_sira,null as a_sirano,N'" & CStr(TTAR.TR2UK(TextBox5.Text)).Replace("'", "''") & "' as [a_tarih],[a_cari_id],[a_stok_id],[a_ambar_id],[a_mik],[a_brmfiy],[a_kdv],"
                                SQL = SQL & "  [a_kdvtut],[a_isk],[a_isk1],[a_isk2],[a_isktut],[a_tutar],[a_ack],[a_durum],[a_perid],[a_atar],[a_bloke],[a_kesin],"
                                SQL = SQL & "  [a_did],[a_dtut],[a_dkur],[a_indirim],[a_isk3],[a_isk4],[a_isk5]," & FTUR.Tag.ToString() & " as a_fattur," & Val(K_ID.Text) & " as a_fatid ,[a_sbrm],[a_sbrmcrp],[a_sbrmmik],"
                                ' The rsira literal is placed directly before [a_refsira], which
                                ' becomes its column alias, so every copied child points at the
                                ' new parent row.
                                SQL = SQL & "  [a_sbrmfiy],[a_gsisko],[a_gsiskt]," & rsira & "[a_refsira],[a_sube_id],[a_asorti_id],[a_asorti_mik],[a_barkod],[a_reftur] "
                                ' Only lines whose a_refsira equals the order line's sira are
                                ' copied. The table prefix is swapped for KUL.tper just before
                                ' running.
                                SQL = SQL & "  FROM tbl_001_01_sipdet where a_tur=" & sip_tur & " and a_id=" & sip_id & " and a_refsira=" & sip_sira
                                SQL_KOS(SQL.Replace("tbl_001_01_", KUL.tper))
                            End If


                            ' For document types 94 and 95, no link is written and the order
                            ' quantity is left unchanged.
                            Select Case Val(FTUR.Tag)
                                Case 94, 95
                                Case Else
                                    SQL = ""
                                    ' The link row pairs the order line's keys (type, id, sira)
                                    ' with the document's type, id and grid row sira.
                                    SQL = "INSERT INTO " & KUL.tper & "sipbag (a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira)"
                                    SQL = SQL & " VALUES "
                                    SQL = SQL & " ( "
                                    SQL = SQL & " " & NULN(DGV2, i, "a_tur") & ", "
                                    SQL = SQL & " " & NULN(DGV2, i, "a_id") & ", "
                                    SQL = SQL & " " & NULN(DGV2, i, "a_sira") & ", "
                                    SQL = SQL & " " & Val(FTUR.Tag) & ", "
                                    SQL = SQL & " " & Val(K_ID.Text) & ", "
                                    SQL = SQL & " " & NULN(XGrid1, SS, "sira") & " "
                                    SQL = SQL & " ) "
                                    SQL_KOS(SQL, False)
                                    SQL = ""

                                    ' The transferred quantity is added to a_kapamik: 10 ordered
                                    ' with 4 closed and 6 moved becomes 10 closed, so the line no
                                    ' longer passes the RadioButton1 filter.
                                    SQL = "Update " & KUL.tper & "sipdet"
                                    SQL = SQL & " SET a_kapamik = a_kapamik + " & NULD(DGV2, i, "kalan")
                                    SQL = SQL & " WHERE (a_tur = " & NULN(DGV2, i, "a_tur") & ") AND (a_id = " & NULN(DGV2, i, "a_id") & ") AND (a_sira = " & NULN(DGV2, i, "a_sira") & ")"
                                    SQL_KOS(SQL, False)

                                    ' The grid row is marked as coming from an order.
                                    XGrid1.GridView1.SetRowCellValue(SS, "a_sipdur", "1")
                            End Select
                        End If
                    End If

                End If
            End If
        Next

        ' Reopening the panel and re-querying shows the updated closed quantities.
        GroupBox4.Visible = True
        SIP_BUL()
    End Sub
    ''' <summary>
    ''' Each of these menu items reuses a button's handler through PerformClick, so both paths run
    ''' the same code.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Button18.PerformClick()
    End Sub
    Private Sub MenuItem15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        Button16.PerformClick()
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Button20.PerformClick()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Button13.PerformClick()
    End Sub

    ''' <summary>
    ''' Selects every row of the document grid.
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        XGrid1.GridView1.SelectAll()

    End Sub

    ''' <summary>
    ''' Clears the selection one row index at a time across all grid rows.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        Dim i As Integer = 0
        For i = 0 To XGrid1.Rows.Count - 1
            XGrid1.GridView1.UnselectRow(i)
        Next

    End Sub

    ''' <summary>
    ''' Forwards to Button17's handler in the same way as the other menu items.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Button17.PerformClick()
    End Sub
End Class
