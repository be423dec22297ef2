' Lists quotation master records, loads one of them into the edit controls, and fills the lookup
' combos that the form uses. Button2_Click builds a filtered, grouped query over TeklifRmas joined
' to cari, sube, TeklifRdet and Tekdur, binds the result to DGV1, and then calls toplam_bul to
' total it. belge_duzelt takes the current DGV1 row, reads that master row again by its a_ref_id,
' fills the fields, locks them when a_kesin is nonzero, and switches to the second tab. dg5_init
' lays out DG5's two columns and dg5_yukle binds the detail property rows of one master reference
' to it. Most table names get the KUL.tfrm prefix; tur_doldur uses KUL.tper instead, and
' DOVIZ_DOLDUR reads tbl_doviz with no prefix.
Imports eyaz.eyazdll4
Partial Public Class TEKLIFLER_R
    Inherits Form

    ''' <summary>
    ''' Defines the property/value column layout under the same "PRM" key that dg5_yukle later
    ''' passes to SQL_TABLO, then applies it to DG5 with the caption "Detay Bilgiler".
    ''' </summary>
    Public Sub dg5_init()
        Dim T As New eyaz.eyazdll4.IZGARA
        Call T.Yeni("PRM", 15)
        Call T.Kolon_Ekle("Özellik", "a_ozellik", 100, "", "", 0, True, 50)
        Call T.Kolon_Ekle("Değeri", "a_izahat", 250, "", "", 0, True, 200)
        Call T.Yukle(DG5, False, "Detay Bilgiler", False)

    End Sub

    ''' <summary>
    ''' Binds the TeklifRdetoz rows whose a_ref_mas equals REFID, ordered by a_no, and clears
    ''' Label34; REFID is a Long, so it goes into the SQL unquoted.
    ''' </summary>
    Public Sub dg5_yukle(ByVal REFID As Long)
        Dim DT As New DataTable
        Dim SQL As String = ""
        SQL = ""
        SQL = "SELECT a_tur, a_id, a_sira, a_no, a_ozellik, a_izahat, a_ack"
        SQL &= " FROM " & KUL.tfrm & "TeklifRdetoz"
        SQL &= " WHERE (a_ref_mas = " & REFID & ") "
        SQL &= " ORDER BY a_no"

        DT = SQL_TABLO(SQL, "PRM", True, True, True)

        DG5.DataSource = DT
        Label34.Text = ""

    End Sub
    ''' <summary>
    ''' Adds a_tuttop over every DGV1 row; with no rows the sum stays 0, which this custom format
    ''' shows as ".00", while 1234.5 shows as "1,234.50".
    ''' </summary>
    Public Sub toplam_bul()
        Dim i As Integer = 0
        Dim TTT As Double = 0
        For i = 0 To DGV1.Rows.Count - 1
            TTT += NULD(DGV1, i, "a_tuttop")

        Next
        Label32.Text = Format(TTT, "###,###.00")

    End Sub

    ''' <summary>
    ''' Loads the record selected in DGV1 into the edit tab; KESIN (a_kesin) decides whether the
    ''' record stays editable.
    ''' </summary>
    Public Sub belge_duzelt()
        Dim SQL As String
        Dim DT As New DataTable
        Dim R_KODU As Long
        Dim F_TUR As Long
        Dim FID As Long
        Dim KESIN As Long
        Dim DT_CORUM As New DataTable
        ' If DGV1 has no current cell, reading RowIndex throws, so the catch warns that nothing is
        ' selected and leaves before any control changes.
        Try
            R_KODU = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_ref_id")

            F_TUR = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_tur")
            FID = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")

            KESIN = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_kesin")
            K_ID.Text = FID.ToString
            K_ID.Tag = K_ID.Text
        Catch ex As Exception
            Call SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            Exit Sub
        End Try
        ' A zero type or number means there is no usable record; by this point K_ID already holds
        ' the grid value.
        If (F_TUR = 0) Or (FID = 0) Then Exit Sub


        ' A nonzero a_kesin disables the code, customer, warehouse and the other header inputs;
        ' the block at the end extends the lock to the grid, the branch and the currency.
        If KESIN <> 0 Then
            TextBox20.Enabled = False
            TextBox7.Enabled = False
            TextBox19.Enabled = False
            TextBox12.Enabled = False
            ComboBox7.Enabled = False
        Else
            TextBox20.Enabled = True
            TextBox7.Enabled = True
            TextBox19.Enabled = True
            TextBox12.Enabled = True
            ComboBox7.Enabled = True
        End If
        ' These are enabled here regardless, but the KESIN block at the end sets them again, so
        ' their final state follows KESIN.
        ComboBox23.Enabled = True
        Tsayi1.Enabled = True

        ' Reads by a_ref_id rather than by type and number, so the exact revision row picked in
        ' the list is the one loaded.
        SQL = "SELECT a_ref_id, a_rev_no, a_rev_user, a_rev_date, a_rev_ack, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_teslim, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_giskonto, a_ustyazi, "
        SQL &= " a_is_odesek, a_is_sevsek, a_is_ambsek, a_is_naksek, a_kesin, a_sube_id, a_fl_id,a_fcari, a_fadres1,a_fadres2,a_fvno,a_fvda, a_kdvtevtut, a_kdvtevora , "
        SQL &= " a_asfcari, a_asftelefon, a_asfadres1, a_asfadres2, a_asfvno, a_asfvda, a_arfcari, a_arftelefon, a_arfadres1, a_arfadres2, a_arfvno, a_arfvda, "
        SQL &= " a_did, a_dtut, a_dkur"
        SQL &= " FROM " & KUL.tfrm & "TeklifRmas"
        SQL &= " WHERE a_ref_id = " & R_KODU & ""
        DT = SQL_TABLO(SQL, "T", False, False, False)

        ' When no master row is found, the form still switches to the edit tab with the old-record
        ' marker, and only K_ID and the lock states are set.
        If DT.Rows.Count <> 0 Then

            Label57.Text = NULA(DT, 0, "a_rev_date")
            Label71.Text = NULA(DT, 0, "a_rev_no")
            Label72.Text = NULA(DT, 0, "a_rev_ack")
            Label74.Text = VT_BILGI("tbl_user", "a_id", "a_adi", NULN(DT, 0, "a_rev_user"))

            R_ID.Text = NULN(DT, 0, "a_ref_id")
            R_ID.Tag = R_ID.Text
            ' The Text shows the type name from maxid, while the Tag keeps the numeric type taken
            ' from the grid.
            FTUR.Text = VT_BILGI(KUL.tfrm & "maxid", "a_id", "a_adi", NULN(DT, 0, "a_tur"))
            FTUR.Tag = F_TUR
            ' The branch combo is enabled before its SelectedValue is set; its final Enabled state
            ' is decided by KESIN at the end.
            CB_IS_SUBE.Enabled = True
            CB_IS_SUBE.SelectedValue = NULN(DT, 0, "a_sube_id")
            L_FLISTE.Tag = NULN(DT, 0, "a_fl_id")
            L_FLISTE.Text = VT_BILGI(KUL.tfrm & "flistem", "a_id", "a_adi", NULN(DT, 0, "a_fl_id"))

            TextBox5.Text = TTAR.KTAR(Trim(NULA(DT, 0, "a_tarih")))
            TextBox3.Text = TTAR.KTAR(Trim(NULA(DT, 0, "a_teslim")))
            TextBox7.Text = Trim(NULA(DT, 0, "a_kod"))
            TextBox8.Text = Trim(NULA(DT, 0, "a_bno"))
            TextBox9.Text = Trim(NULA(DT, 0, "a_ack"))
            TextBox15.Text = Trim(NULA(DT, 0, "a_ustyazi"))
            ' The Tag keeps the customer id and the Text shows its code, with the name in Label27;
            ' the warehouse uses the same pattern with TextBox12 and Label21. Val turns an empty
            ' Tag into 0.
            TextBox19.Tag = Trim(NULA(DT, 0, "a_cari_id"))
            TextBox19.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", Val(TextBox19.Tag))
            Label27.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", Val(TextBox19.Tag))
            TextBox12.Tag = Trim(NULA(DT, 0, "a_ambar_id"))
            TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", Val(TextBox12.Tag))
            Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", Val(TextBox12.Tag))
            ' Overwrites the grid-derived K_ID with the value from the master row.
            K_ID.Text = Trim(NULA(DT, 0, "a_id"))
            K_ID.Tag = K_ID.Text
            TextBox16.Text = NULA(DT, 0, "a_is_odesek")
            TextBox17.Text = NULA(DT, 0, "a_is_sevsek")
            TextBox18.Text = NULA(DT, 0, "a_is_ambsek")
            TextBox21.Text = NULA(DT, 0, "a_is_naksek")
            TextBox25.Text = NULA(DT, 0, "a_fcari")
            TextBox24.Text = NULA(DT, 0, "a_fadres1")
            TextBox23.Text = NULA(DT, 0, "a_fadres2")
            TextBox22.Text = NULA(DT, 0, "a_fvno")
            TextBox13.Text = NULA(DT, 0, "a_fvda")

            TextBox26.Text = NULA(DT, 0, "a_asfcari")
            TextBox27.Text = NULA(DT, 0, "a_asftelefon")
            TextBox28.Text = NULA(DT, 0, "a_asfadres1")
            TextBox29.Text = NULA(DT, 0, "a_asfadres2")
            TextBox30.Text = NULA(DT, 0, "a_asfvno")
            TextBox31.Text = NULA(DT, 0, "a_asfvda")

            TextBox32.Text = NULA(DT, 0, "a_arfcari")
            TextBox33.Text = NULA(DT, 0, "a_arftelefon")
            TextBox34.Text = NULA(DT, 0, "a_arfadres1")
            TextBox35.Text = NULA(DT, 0, "a_arfadres2")
            TextBox36.Text = NULA(DT, 0, "a_arfvno")
            TextBox37.Text = NULA(DT, 0, "a_arfvda")

            KDVT_OR.Text = NULD(DT, 0, "a_kdvtevora")
            KDVT_TUT.Text = NULD(DT, 0, "a_kdvtevtut")

            ' Any error from setting the currency selection is swallowed, so the rest of the
            ' record still loads.
            Try
                ComboBox23.SelectedValue = NULN(DT, 0, "a_did")
            Catch ex As Exception

            End Try

            Tsayi1.TextBox1.Text = NULD(DT, 0, "a_dkur")
            Label70.Text = Format(NULD(DT, 0, "a_dtut"), "##,###.#0")

            ' Runs only when the master row was found, with the same reference id.
            stok_fisi(R_KODU)
        End If

        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red

        ' TAB_IZIN is True only for this programmatic tab switch and is reset right after it.
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        TAB_IZIN = False

        GroupBox1.Visible = True
        GroupBox2.Visible = False
        ' Totals and user permissions are applied before the KESIN block, so for these four
        ' controls the Enabled values set below win.
        T_TOPLAM_HESAPLA()
        KULLANICI_DE_YETKI()
        TextBox7.Focus()
        If KESIN = 0 Then
            XGrid1.GridView1.OptionsBehavior.Editable = True
            CB_IS_SUBE.Enabled = True
            ComboBox23.Enabled = True
            Tsayi1.Enabled = True
        Else
            XGrid1.GridView1.OptionsBehavior.Editable = False
            CB_IS_SUBE.Enabled = False
            ComboBox23.Enabled = False
            Tsayi1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Fills cb with only the maxid entries 38 and 39, sorted by name, with a_id as value and a_adi
    ''' as text.
    ''' </summary>
    Public Sub tur_doldur(ByRef cb As ComboBox)
        Dim DT As New DataTable
        Dim SQL As String

        SQL = "Select  a_id, a_kod, a_adi"
        SQL &= " From " & KUL.tper & "maxid"
        SQL &= " Where  a_id = 38 or a_id = 39 "
        SQL &= " Order By a_adi"
        DT = SQL_TABLO(SQL, "T", False, False, False)
        LCD_doldur(DT, "a_id", "a_adi", cb)
    End Sub
    ''' <summary>
    ''' Builds a two-column string table for cb; with Sabit set, it first adds an id "0" row whose
    ''' label is the dictionary text for "Tüm Teklifler", and Button2_Click treats a status of 0 as
    ''' no status filter.
    ''' </summary>
    Public Sub durum_doldur(ByRef cb As ComboBox, ByVal Sabit As Boolean)
        Dim SQL As String
        Dim DT As New DataTable
        Dim DTT As New DataTable
        Dim DROW As DataRow
        Dim i As Long = 0
        SQL = "SELECT a_id, a_kod, a_adi"
        SQL &= " FROM " & KUL.tfrm & "Tekdur"
        SQL &= " ORDER BY a_adi"

        DT = SQL_TABLO(SQL, "T", False, False, False)
        DTT.Columns.Add("a_id", GetType(String))
        DTT.Columns.Add("a_adi", GetType(String))
        If Sabit = True Then
            DROW = DTT.NewRow
            DROW("a_adi") = Sozlukde_Bul("Tüm Teklifler", L_LISAN)
            DROW("a_id") = "0"
            DTT.Rows.Add(DROW)
        End If
        For i = 0 To DT.Rows.Count - 1
            DROW = DTT.NewRow
            DROW("a_adi") = Trim(NULA(DT, i, "a_adi").ToString)
            DROW("a_id") = Trim(NULA(DT, i, "a_id").ToString)
            DTT.Rows.Add(DROW)
        Next
        ' The member names are set before DataSource, so binding uses a_adi as text and a_id as
        ' value.
        cb.DisplayMember = "a_adi"
        cb.ValueMember = "a_id"
        cb.DataSource = DTT
    End Sub

    ''' <summary>
    ''' Runs the quotation list search and binds the result to DGV1.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Dim SQL As String
        Dim DT As New DataTable
        Dim SEC As String
        Dim amb_kodu As Integer = 0
        ' With no type to choose, the search is skipped and focus moves to the first date box.
        If ComboBox1.Items.Count <= 0 Then
            TextBox1.Focus()
            Exit Sub
        End If
        SEC = Trim(ComboBox1.SelectedValue.ToString)
        Label45.Text = ComboBox1.Text
        ' A D_Combo value of 0 means no warehouse filter (see the HAVING part).
        amb_kodu = D_Combo.SelectedValue


        SQL = "SELECT "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_ref_id, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_rev_no, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_rev_user, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_rev_date, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_rev_ack, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_tur, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_id, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_kod, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_bno, "
        ' RadioButton2 filters and shows by document date and RadioButton1 by delivery date, both
        ' aliased a_tarih; the same choice is repeated in GROUP BY and HAVING.
        If RadioButton2.Checked = True Then SQL &= " " & KUL.tfrm & "TeklifRmas.a_tarih AS a_tarih, "
        If RadioButton1.Checked = True Then SQL &= " " & KUL.tfrm & "TeklifRmas.a_teslim AS a_tarih, "
        SQL &= " " & KUL.tfrm & "cari.a_kod AS c_kod, "
        SQL &= " " & KUL.tfrm & "cari.a_adi AS c_adi, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_tuttop, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_kesin, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_durum, "
        SQL &= " " & KUL.tfrm & "Tekdur.a_adi As DurumAdi, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_ack As Aciklama, "
        ' The chosen type's display text goes in as a literal column, with single quotes doubled
        ' so it fits inside N'...'.
        SQL &= " N'" & Replace(Label45.Text, "'", "''") & "' As tur_adi, "
        SQL &= " " & KUL.tfrm & "sube.a_adi As a_subeadi "
        SQL &= " FROM " & KUL.tfrm & "TeklifRmas"
        SQL &= " INNER JOIN " & KUL.tfrm & "cari ON " & KUL.tfrm & "TeklifRmas.a_cari_id = " & KUL.tfrm & "cari.a_id "
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "sube ON " & KUL.tfrm & "TeklifRmas.a_sube_id = " & KUL.tfrm & "sube.a_id "
        ' The detail join exists only to filter on detail description and stock; GROUP BY
        ' collapses the many detail rows back to one row per master.
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "TeklifRdet ON " & KUL.tfrm & "TeklifRmas.a_tur = " & KUL.tfrm & "TeklifRdet.a_tur AND " & KUL.tfrm & "TeklifRmas.a_id = " & KUL.tfrm & "TeklifRdet.a_id"

        ' Both inner joins drop masters that have no matching customer or status row.
        SQL &= " INNER JOIN " & KUL.tfrm & "Tekdur ON " & KUL.tfrm & "TeklifRmas.a_durum = " & KUL.tfrm & "Tekdur.a_id "
        ' A nonzero number in TextBox38 switches to a direct lookup by type and number that skips
        ' every other filter, branch included.
        If Val(Trim(TextBox38.Text)) = 0 Then
            SQL &= " WHERE "
            SQL &= " " & KUL.tfrm & "TeklifRmas.a_tur <> 0 "

            If Trim(TextBox10.Text) <> "" Then SQL &= "  AND (" & KUL.tfrm & "TeklifRdet.a_ack Like N'" & Replace(TextBox10.Text, "'", "''") & "%')"
            If Val(TextBox6.Tag) <> 0 Then SQL &= "  AND (" & KUL.tfrm & "TeklifRdet.a_stok_id = " & Val(TextBox6.Tag) & ")"

            ' Selected branch IDs match those branches plus rows with no branch; when none are
            ' selected, only rows without a branch are listed.
            If CbM_Sube.X_Secilenler("ID") <> "" Then
                SQL &= " AND (" & KUL.tfrm & "TeklifRmas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ")" & " OR " & KUL.tfrm & "TeklifRmas.a_sube_id IS NULL )"
            Else
                SQL &= " AND (" & KUL.tfrm & "TeklifRmas.a_sube_id IS NULL)"
            End If

        Else

            SQL &= " WHERE "
            SQL &= " " & KUL.tfrm & "TeklifRmas.a_tur = " & Val(Trim(ComboBox1.SelectedValue.ToString)) & " "
            SQL &= "  AND (" & KUL.tfrm & "TeklifRmas.a_id = " & Val(Trim(TextBox38.Text)) & ")"
        End If


        SQL &= " GROUP BY "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_ref_id, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_rev_no, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_rev_user, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_rev_date, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_rev_ack, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_tur, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_id, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_kod, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_bno, "
        If RadioButton2.Checked = True Then SQL &= " " & KUL.tfrm & "TeklifRmas.a_tarih, "
        If RadioButton1.Checked = True Then SQL &= " " & KUL.tfrm & "TeklifRmas.a_teslim, "
        SQL &= " " & KUL.tfrm & "cari.a_kod , "
        SQL &= " " & KUL.tfrm & "cari.a_adi, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_tuttop, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_kesin, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_durum, "
        SQL &= " " & KUL.tfrm & "Tekdur.a_adi, "
        SQL &= " " & KUL.tfrm & "sube.a_adi, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_ambar_id, "
        SQL &= " " & KUL.tfrm & "TeklifRmas.a_ack "

        ' These filters use master or customer columns that are in GROUP BY, so HAVING can apply
        ' them. Example: type 38 with status 0 gives only "a_tur = 38" plus the date range.
        If Val(Trim(TextBox38.Text)) = 0 Then
            SQL &= " HAVING  "
            SQL &= " " & KUL.tfrm & "TeklifRmas.a_tur = " & Val(Trim(ComboBox1.SelectedValue.ToString)) & " "
            If Val(Trim(ComboBox6.SelectedValue.ToString)) <> 0 Then SQL &= "  AND (" & KUL.tfrm & "TeklifRmas.a_durum = " & Val(Trim(ComboBox6.SelectedValue.ToString)) & ")"
            If RadioButton2.Checked = True Then SQL &= " AND " & KUL.tfrm & "TeklifRmas.a_tarih Between  N'" & TTAR.TR2UK(TextBox1.Text) & "'" & "  And  N'" & TTAR.TR2UK(TextBox2.Text) & "'"
            If RadioButton1.Checked = True Then SQL &= " AND " & KUL.tfrm & "TeklifRmas.a_teslim Between  N'" & TTAR.TR2UK(TextBox1.Text) & "'" & "  And  N'" & TTAR.TR2UK(TextBox2.Text) & "'"
            ' Only the exact approved/unapproved texts add an a_kesin filter; any other ComboBox3
            ' text lists both.
            If ComboBox3.Text = XL_ONAYLI Then SQL &= "  AND (" & KUL.tfrm & "TeklifRmas.a_kesin = 1)"
            If ComboBox3.Text = XL_ONAYSIZ Then SQL &= "  AND (" & KUL.tfrm & "TeklifRmas.a_kesin = 0)"
            If Trim(TextBox4.Text) <> "" Then SQL &= "  AND (" & KUL.tfrm & "TeklifRmas.a_kod = N'" & Replace(TextBox4.Text, "'", "''") & "')"
            If Trim(TextBox11.Text) <> "" Then SQL &= "  AND (" & KUL.tfrm & "TeklifRmas.a_bno = N'" & Replace(TextBox11.Text, "'", "''") & "')"
            If Trim(TextBox14.Text) <> "" Then SQL &= "  AND (" & KUL.tfrm & "cari.a_kod = N'" & Replace(TextBox14.Text, "'", "''") & "')"
            If amb_kodu <> 0 Then SQL &= " AND (" & KUL.tfrm & "TeklifRmas.a_ambar_id = " & amb_kodu & ")"
        End If

        ' The final SQL text is shown in V_SQL, and FARE wraps the query call, set to 1 before it
        ' and to 0 after it.
        V_SQL.Text = SQL
        FARE(Me, 1)
        DT = SQL_TABLO(SQL, KUL.tper & "tekmas", False, False, False)
        DGV1.DataSource = DT
        FARE(Me, 0)

        ' The total is recomputed from the newly bound rows.
        toplam_bul()
        DGV1.Focus()


    End Sub
    ''' <summary>
    ''' While FTUR is visible, closing is cancelled and Button8 is clicked instead; otherwise
    ''' "Teklif Takibi" is passed to genel.U_YONET.CIKART.
    ''' </summary>
    Private Sub TEKLIFLER_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If FTUR.Visible = True Then
            e.Cancel = True
            Button8.PerformClick()
        Else
            genel.U_YONET.CIKART("Teklif Takibi")

        End If
    End Sub

    ''' <summary>
    ''' Fills CB from tbl_doviz, which has no prefix, ordered by id, showing a_kod with a_id as
    ''' value.
    ''' </summary>
    Public Sub DOVIZ_DOLDUR(ByRef CB As ComboBox)
        Dim SQL As String
        Dim DT As New DataTable

        SQL = ""
        SQL = "SELECT  a_id, a_kod"
        SQL &= " FROM tbl_doviz"
        SQL &= " ORDER BY a_id"
        DT = SQL_TABLO(SQL, "T", False, False, False)
        LCD_doldur(DT, "a_id", "a_kod", CB)
    End Sub

End Class
