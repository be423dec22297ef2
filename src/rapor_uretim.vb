' Builds production reports from filters chosen on the form and opens each one in a new report
' window. On load the form fills two depot combos from the ambar table, each with an extra XL_Tumu
' row, fills the report-kind, direction and approval combos, and sets both dates. Picker dialogs
' and F3 keys store a start recipe, an end recipe and a stock id in the Tag of TextBox3, TextBox1
' and TextBox2, and every query builder reads those tags along with the combos and check boxes.
' SimpleButton2 picks one of nine builder methods from the report-kind and direction texts. Each
' builder concatenates its SQL, runs it through SQL_TABLO and passes the tables and an .frx file
' name to a new FR_Goster window under F_ANA. The DATA3 builders run a master query first and then
' fetch the stock lines of stkhmas type 52 that belong to the returned records.
Imports eyaz

''' <summary>
''' Shared state lives in the controls: TextBox3.Tag and TextBox1.Tag hold the start and end recipe
''' ids for Agac_Araligi, TextBox2.Tag holds the stock id, and the combos and check boxes decide
''' which filters each builder appends to its SQL.
''' </summary>
Public Class rapor_uretim
    ''' <summary>
    ''' depo_doldur must run before the SelectedIndex lines, because only after it has run do the
    ''' depot combos have items, with the appended XL_Tumu row as their last item.
    ''' </summary>
    Sub rapor_uretim_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        depo_doldur()
        ' Count - 1 selects the XL_Tumu row that depo_doldur appended after the sorted depot
        ' names. The form therefore opens with no depot filter, since the builders skip the depot
        ' condition when the combo text equals XL_Tumu.
        G_depo.SelectedIndex = G_depo.Items.Count - 1 : C_depo.SelectedIndex = C_depo.Items.Count - 1
        ' Both date boxes start on the value TTAR.TARIH() returns, so the default range is that
        ' single day. The builders read them back through Deger_Oku for the SQL and through
        ' TextBox1.Text for the printed range.
        TbTarih1.TextBox1.Text = TTAR.TARIH() : TbTarih2.TextBox1.Text = TTAR.TARIH()
    End Sub
    Dim KR As String = ""
    ''' <summary>
    ''' Fills every selection combo on the form. The builders compare the display texts set here
    ''' with the same Sozlukde_Bul or XL_ values, so any text changed here must also be changed in
    ''' SimpleButton2_Click and in the filter lines.
    ''' </summary>
    Sub depo_doldur()
        Dim sql As String = ""
        Dim tb1, tb2 As New DataTable
        Dim sipno As Long = 0
        sql = "" : sql = "SELECT a_id, a_adi" : sql += " FROM " + KUL.tfrm + "ambar" : sql += " ORDER BY a_adi"
        ' The same query runs twice so that each depot combo gets its own DataTable. Two WinForms
        ' combos bound to one table on the same form would share a binding position and change
        ' their selection together.
        tb1 = SQL_TABLO(sql, "T", 0, 0, 0)
        tb2 = SQL_TABLO(sql, "T", 0, 0, 0)
        ' The values go into the columns by position, so the SELECT must keep a_id first and a_adi
        ' second. The row lands after the ordered names, and its -1 id is never used as a filter
        ' because the builders test the display text instead.
        tb1.Rows.Add(-1, XL_Tumu)
        tb2.Rows.Add(-1, XL_Tumu)

        ' Display and value members are assigned before DataSource so that the binding uses a_adi
        ' and a_id from the moment the rows arrive.
        G_depo.DisplayMember = "a_adi" : G_depo.ValueMember = "a_id" : C_depo.DisplayMember = "a_adi" : C_depo.ValueMember = "a_id"
        C_depo.DataSource = tb2 : G_depo.DataSource = tb1

        ' Report kind. Index 0 is the default, and SimpleButton2_Click compares ComboBox4.Text
        ' with these three exact dictionary strings, so a text that matches none of them produces
        ' no report at all.
        ComboBox4.Items.Clear()
        ComboBox4.Items.Add(Sozlukde_Bul("Üretim Kayıtları", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Üretim Sarfiyat Kayıtları Detaylı", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Üretim Sarfiyat Kayıtları Maliyet", L_LISAN))
        ComboBox4.SelectedIndex = 0

        ' Build direction. In every report kind the first item leads to the builder that filters
        ' uagacmas.a_isleyis = 0 and the second to the one that filters a_isleyis = 1. Any other
        ' text, including the third item, goes to the builder with a_isleyis = 2.
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(Sozlukde_Bul("Parçadan Bütüne", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Bütünden Parçaya", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Karkas", L_LISAN))
        ComboBox1.SelectedIndex = 0

        ' Approval filter read by the builders. XL_ONAYLI adds uretimgc.a_onay = 1, XL_ONAYSIZ
        ' adds a_onay = 0, and XL_Tumu adds nothing. SarfiyatKayitlariMaliyet and both Ozet
        ' builders do not read it.
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add(XL_Tumu)
        ComboBox3.Items.Add(XL_ONAYLI)
        ComboBox3.Items.Add(XL_ONAYSIZ)
        ComboBox3.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Picks the start of the recipe range into TextBox3.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Agac_Bul(1)
    End Sub
    ''' <summary>
    ''' Picks the end of the recipe range into TextBox1. If it is left empty, Agac_Araligi filters
    ''' open-ended from the start recipe.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Agac_Bul(2)
    End Sub
    ''' <summary>
    ''' Shows the A_YARDIM picker modally and copies the chosen ID, KOD and ADI into the start
    ''' controls (Yer = 1) or the end controls (Yer = 2). The ID goes into the text box's Tag, where
    ''' Agac_Araligi reads it.
    ''' </summary>
    Private Sub Agac_Bul(ByVal Yer As Integer)
        Dim TENEKE As New A_YARDIM
        TENEKE.URETIM_TUR = "0,1"
        ' ShowDialog blocks until the picker closes. Fields are copied only when KOD is non-empty,
        ' so cancelling leaves the earlier selection and its Tag untouched.
        TENEKE.YUKLE("AGAC_Y") : TENEKE.ShowDialog() : If TENEKE.KOD <> "" Then
            Select Case Yer
                Case 1
                    ' TextBox3.Tag becomes the lower bound used by Agac_Araligi. The builders add
                    ' the range only while CheckBox1 is checked and this tag's Val is non-zero.
                    TextBox3.Tag = TENEKE.ID : TextBox3.Text = TENEKE.KOD : Label2.Text = TENEKE.ADI
                Case 2
                    ' TextBox1.Tag becomes the upper bound. Its Val decides whether Agac_Araligi
                    ' emits BETWEEN or an open ">=" condition.
                    TextBox1.Tag = TENEKE.ID : TextBox1.Text = TENEKE.KOD : Label4.Text = TENEKE.ADI
            End Select
        End If : TENEKE.Dispose()
        Select Case Yer
            Case 1
            Case 2
        End Select
    End Sub

    ''' <summary>
    ''' Disposing the form closes its window.
    ''' </summary>
    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Runs the stock pre-check and then dispatches to one builder. Each call opens a new FR_Goster
    ''' window, so clicking twice gives two report windows.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Dim sql As String = ""
        Dim tb1 As New DataTable

        ' When the stock filter is on, the form first checks that uagacmas has at least one row
        ' for that stock in a_cari_id. If none exists, the user gets a warning and no builder
        ' runs, so no report window opens.
        If CheckBox2.Checked = True Then
            sql = "" : sql = "SELECT a_tur,a_id,a_kod,a_bno" : sql += " FROM " + KUL.tper + "uagacmas" : sql += " WHERE a_cari_id=" & Val(TextBox2.Tag)
            tb1 = SQL_TABLO(sql, "T", 0, 0, 0)
            If tb1.Rows.Count = 0 Then MKUTU("Seçilen Ürüne Ait Reçete Bulunamadı", "T", "Uyarı") : Exit Sub
        End If

        ' Dispatch is by display text, not by index. Both Select Case and the If chains recompute
        ' Sozlukde_Bul with the same source strings that depo_doldur used to fill the combos.
        Select Case ComboBox4.Text
            Case Sozlukde_Bul("Üretim Kayıtları", L_LISAN)
                ' Only the first two direction texts are tested explicitly, and the Else branch
                ' sends any other text to the Karkas builder of the same report kind.
                If ComboBox1.Text = Sozlukde_Bul("Parçadan Bütüne", L_LISAN) Then
                    UretimKayitlari()
                ElseIf ComboBox1.Text = Sozlukde_Bul("Bütünden Parçaya", L_LISAN) Then
                    UretimKayitlariTers()
                Else
                    UretimKayitlariKarkas()
                End If
            Case Sozlukde_Bul("Üretim Sarfiyat Kayıtları Detaylı", L_LISAN)
                If ComboBox1.Text = Sozlukde_Bul("Parçadan Bütüne", L_LISAN) Then
                    SarfiyatKayitlariDetay()
                ElseIf ComboBox1.Text = Sozlukde_Bul("Bütünden Parçaya", L_LISAN) Then
                    SarfiyatKayitlariDetayTers()
                Else
                    SarfiyatKayitlariDetayKarkas()
                End If
            Case Sozlukde_Bul("Üretim Sarfiyat Kayıtları Maliyet", L_LISAN)
                If ComboBox1.Text = Sozlukde_Bul("Parçadan Bütüne", L_LISAN) Then
                    SarfiyatKayitlariMaliyet()
                ElseIf ComboBox1.Text = Sozlukde_Bul("Bütünden Parçaya", L_LISAN) Then
                    SarfiyatKayitlariMaliyetTers()
                Else
                    SarfiyatKayitlariMaliyetKarkas()
                End If
        End Select


    End Sub
    ''' <summary>
    ''' Production-record report for recipes with uagacmas.a_isleyis = 0. It returns one row per
    ''' production record that has both a type 51 and a type 52 stkhmas movement in the date range,
    ''' and it sends the same result twice to r_uret01.frx as DATA1.
    ''' </summary>
    Private Sub UretimKayitlari()
        Dim sql As String

        Dim tb1, tb2 As New Data.DataTable
        Dim FR_Goster1 As FR_Goster
        FARE(Me, 1)

        sql = ""
        ' a_uretilen is taken straight from uretimgc.a_mebla. The Ters builder multiplies this
        ' same column by the recipe detail quantity instead.
        sql = "SELECT     uretimgc.a_islemno, uretimgc.a_belgeno, uretimgc.a_tarih, uretimgc.a_ack, uretimgc.a_mebla AS a_uretilen, uagacmas.a_sipadi AS a_uretimadi, "
        sql += " stok.a_adi AS a_ciktistok, stok.a_birim, uagacmas.a_adet AS a_uretimadet, uagacmas.a_ack AS a_uretimack, uagacmas.a_sipozel1 AS a_uretimozellik1, "
        sql += " uagacmas.a_sipozel2 AS a_uretimozellik2, uagacmas.a_sipozel3 AS a_uretimozellik3, uagacmas.a_sipal AS a_sorumlu,"
        ' User name, company name and the two typed dates are embedded as constant string columns
        ' for the report header. Doubling each single quote keeps a name such as O'Neil a valid
        ' SQL string literal.
        sql += " '" + Replace(KUL.ADI, "'", "''") + "' as a_personel ,'" + Replace(KUL.FIRAD, "'", "''") + "' as a_firma ,'" + Replace(TbTarih1.TextBox1.Text, "'", "''") + "' as a_sectar1 , '" + Replace(TbTarih2.TextBox1.Text, "'", "''") + "' as a_sectar2"
        ' Record to recipe through uretimgc.a_cari_id, then recipe to the produced stock through
        ' uagacmas.a_cari_id. Because the joins are inner, a record whose recipe or stock row is
        ' missing drops out.
        sql += " FROM  " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += " " + KUL.tper + "uagacmas AS uagacmas ON uretimgc.a_cari_id = uagacmas.a_id INNER JOIN"
        sql += " " + KUL.tfrm + "stok AS stok ON uagacmas.a_cari_id = stok.a_id INNER JOIN"
        ' Tbl_girisDepo links each record to the depot of its type 51 stkhmas movement through
        ' uretimgc.a_kasa_id. Its a_id is the depot id that the G_depo filter tests.
        sql += "     (SELECT     ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid"
        sql += "       FROM   " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += "                            " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                              " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id"
        ' Deger_Oku output is inserted without added quotes, so it must already be a complete SQL
        ' date expression. The same range is applied inside both derived tables and again to
        ' uretimgc.a_tarih.
        sql += "       WHERE      (stkhmas.a_tur = 51) AND stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")"
        sql += "       AS Tbl_girisDepo ON uretimgc.a_tur = Tbl_girisDepo.a_tur AND uretimgc.a_id = Tbl_girisDepo.a_uretimid INNER JOIN"
        ' tbl_cikisdepo repeats the same pattern for the type 52 movement and supplies the depot
        ' id that C_depo filters on.
        sql += "     (SELECT     ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid"
        sql += "       FROM      " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += "                              " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                              " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id"
        sql += "       WHERE      (stkhmas.a_tur = 52) AND stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")"
        sql += "       AS tbl_cikisdepo ON uretimgc.a_tur = tbl_cikisdepo.a_tur AND uretimgc.a_id = tbl_cikisdepo.a_uretimid"
        sql += " WHERE  uretimgc.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku()
        ' This value is what separates this builder from the Ters (1) and Karkas (2) variants.
        ' Records of the other recipe kinds never appear in this report.
        sql += " AND uagacmas.a_isleyis=0"
        ' The filter applies only when the combo shows a real depot. Val turns the bound a_id into
        ' a number so that only digits reach the SQL.
        If G_depo.Text <> XL_Tumu Then sql += " AND Tbl_girisDepo.a_id=" + Val(G_depo.SelectedValue).ToString
        If C_depo.Text <> XL_Tumu Then sql += " AND Tbl_cikisDepo.a_id=" + Val(C_depo.SelectedValue).ToString
        ' Both conditions must hold. A checked box with no start recipe picked (tag Val 0) adds no
        ' range at all, even if an end recipe is set.
        If CheckBox1.Checked = True Then If Val(TextBox3.Tag) <> 0 Then sql += Agac_Araligi("uagacmas.a_id")
        ' The stock filter is appended only when the box is checked and a stock id is present, and
        ' it matches the recipe's produced stock in uagacmas.a_cari_id.
        If CheckBox2.Checked = True Then If Val(TextBox2.Tag) <> 0 Then sql += " AND uagacmas.a_cari_id = " & Val(TextBox2.Tag)
        If ComboBox3.Text = XL_ONAYLI Then sql += " AND uretimgc.a_onay = 1"
        If ComboBox3.Text = XL_ONAYSIZ Then sql += " AND uretimgc.a_onay = 0"

        ' The query runs twice to give the report two separate tables, R_VERI and R_VERI1, with
        ' identical content.
        tb1 = SQL_TABLO(sql, "TE", 0, 0, 0)
        tb2 = SQL_TABLO(sql, "TE", 0, 0, 0)


        ' A new viewer is created for every run. R_TUR DATA1 comes with two tables, and R_SQL
        ' stays empty because the data is passed in already loaded.
        FR_Goster1 = New FR_Goster

        FR_Goster1.R_TUR = "DATA1" ' veri tipi
        FR_Goster1.R_DOSYA = "r_uret01.frx"
        FR_Goster1.R_VERI = tb1
        FR_Goster1.R_VERI1 = tb2
        FR_Goster1.R_SQL = ""
        ' The viewer opens as a non-modal MDI child of F_ANA, so this method returns while the
        ' report is still open.
        FR_Goster1.MdiParent = F_ANA
        FR_Goster1.Show()

        ' Resets the FARE state set to 1 at the start. An exception from SQL_TABLO would skip this
        ' line, because the method has no handler.
        FARE(Me, 0)

    End Sub
    ''' <summary>
    ''' Same report as UretimKayitlari for recipes with a_isleyis = 1. It returns one row per recipe
    ''' detail line, and a_uretilen is scaled by that line's quantity.
    ''' </summary>
    Private Sub UretimKayitlariTers()
        Dim sql As String

        Dim tb1, tb2 As New Data.DataTable
        Dim FR_Goster1 As FR_Goster
        FARE(Me, 1)

        sql = ""
        ' Worked case: a record with a_mebla 10 whose recipe has detail lines of quantity 2 and
        ' 0.5 gives two rows, with a_uretilen 20 and 5.
        sql = "SELECT     uretimgc.a_islemno, uretimgc.a_belgeno, uretimgc.a_tarih, uretimgc.a_ack, uretimgc.a_mebla* uagacdet.a_mik AS a_uretilen, uagacmas.a_sipadi AS a_uretimadi, "
        sql += " stok.a_adi AS a_ciktistok, stok.a_birim, uagacmas.a_adet AS a_uretimadet, uagacmas.a_ack AS a_uretimack, uagacmas.a_sipozel1 AS a_uretimozellik1, "
        sql += " uagacmas.a_sipozel2 AS a_uretimozellik2, uagacmas.a_sipozel3 AS a_uretimozellik3, uagacmas.a_sipal AS a_sorumlu,"
        sql += " '" + Replace(KUL.ADI, "'", "''") + "' as a_personel ,'" + Replace(KUL.FIRAD, "'", "''") + "' as a_firma ,'" + Replace(TbTarih1.TextBox1.Text, "'", "''") + "' as a_sectar1 , '" + Replace(TbTarih2.TextBox1.Text, "'", "''") + "' as a_sectar2"
        sql += " FROM  " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += " " + KUL.tper + "uagacmas AS uagacmas ON uretimgc.a_cari_id = uagacmas.a_id INNER JOIN"
        ' Joining uagacdet on both a_tur and a_id multiplies the rows per record by the number of
        ' detail lines, and the stock name and unit then come from each line's a_stok_id.
        sql += " " + KUL.tper + "uagacdet AS uagacdet ON uagacmas.a_tur = uagacdet.a_tur AND uagacmas.a_id = uagacdet.a_id INNER JOIN"
        ' Tbl_girisDepo is left-joined here, so a record without a matching type 51 movement still
        ' appears with a NULL depot id. Choosing an entry depot adds a WHERE on that column, which
        ' removes such rows.
        sql += " " + KUL.tfrm + "stok AS stok ON uagacdet.a_stok_id = stok.a_id LEFT JOIN"
        sql += "     (SELECT     ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid"
        sql += "       FROM   " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += "                            " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                              " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id"
        sql += "       WHERE      (stkhmas.a_tur = 51) AND stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")"
        sql += "       AS Tbl_girisDepo ON uretimgc.a_tur = Tbl_girisDepo.a_tur AND uretimgc.a_id = Tbl_girisDepo.a_uretimid INNER JOIN"
        sql += "     (SELECT     ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid"
        ' The WHERE on stkhmas.a_tur = 52 discards the unmatched rows of this left join, so the
        ' subquery behaves like the inner-joined one in UretimKayitlari.
        sql += "       FROM      " + KUL.tper + "uretimgc AS uretimgc LEFT JOIN"
        sql += "                              " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                              " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id"
        sql += "       WHERE      (stkhmas.a_tur = 52) AND stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")"
        sql += "       AS tbl_cikisdepo ON uretimgc.a_tur = tbl_cikisdepo.a_tur AND uretimgc.a_id = tbl_cikisdepo.a_uretimid"
        sql += " WHERE  uretimgc.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku()
        ' Restricts this builder to the second direction item.
        sql += " AND (uagacmas.a_isleyis =1)"
        If G_depo.Text <> XL_Tumu Then sql += " AND Tbl_girisDepo.a_id=" + Val(G_depo.SelectedValue).ToString
        If C_depo.Text <> XL_Tumu Then sql += " AND Tbl_cikisDepo.a_id=" + Val(C_depo.SelectedValue).ToString
        If CheckBox1.Checked = True Then If Val(TextBox3.Tag) <> 0 Then sql += Agac_Araligi("uagacmas.a_id")
        If CheckBox2.Checked = True Then If Val(TextBox2.Tag) <> 0 Then sql += " AND uagacmas.a_cari_id = " & Val(TextBox2.Tag)
        If ComboBox3.Text = XL_ONAYLI Then sql += " AND uretimgc.a_onay = 1"
        If ComboBox3.Text = XL_ONAYSIZ Then sql += " AND uretimgc.a_onay = 0"

        tb1 = SQL_TABLO(sql, "TE", 0, 0, 0)
        tb2 = SQL_TABLO(sql, "TE", 0, 0, 0)


        FR_Goster1 = New FR_Goster

        FR_Goster1.R_TUR = "DATA1" ' veri tipi
        FR_Goster1.R_DOSYA = "r_uret01.frx"
        FR_Goster1.R_VERI = tb1
        FR_Goster1.R_VERI1 = tb2
        FR_Goster1.R_SQL = ""
        FR_Goster1.MdiParent = F_ANA
        FR_Goster1.Show()

        FARE(Me, 0)

    End Sub
    ''' <summary>
    ''' Production report for recipes with a_isleyis = 2. Input and output stock come from stkhdet
    ''' lines rather than from the recipe, and the result goes to r_uret01k.frx.
    ''' </summary>
    Private Sub UretimKayitlariKarkas()
        Dim sql As String

        Dim tb1, tb2 As New Data.DataTable
        Dim FR_Goster1 As FR_Goster
        FARE(Me, 1)

        sql = ""
        sql = "SELECT     uretimgc.a_islemno, uretimgc.a_belgeno, uretimgc.a_tarih, uretimgc.a_ack, uretimgc.a_mebla AS a_uretilen, uagacmas.a_sipadi AS a_uretimadi, "
        sql += " uagacmas.a_adet AS a_uretimadet, uagacmas.a_ack AS a_uretimack, uagacmas.a_sipozel1 AS a_uretimozellik1, "
        sql += " uagacmas.a_sipozel2 AS a_uretimozellik2, uagacmas.a_sipozel3 AS a_uretimozellik3, uagacmas.a_sipal AS a_sorumlu,"
        sql += " '" + Replace(KUL.ADI, "'", "''") + "' as a_personel ,'" + Replace(KUL.FIRAD, "'", "''") + "' as a_firma ,'" + Replace(TbTarih1.TextBox1.Text, "'", "''") + "' as a_sectar1 , '" + Replace(TbTarih2.TextBox1.Text, "'", "''") + "' as a_sectar2,"
        ' Quantity, code and name come from the line-level derived tables, so each output row
        ' pairs one type 51 line with one type 52 line of the same record.
        sql += " tbl_cikisdepo.a_cmik, tbl_cikisdepo.a_ckod, tbl_cikisdepo.a_cstok_adi, tbl_girisDepo.a_gmik, Tbl_girisDepo.a_kod, Tbl_girisDepo.a_gstok_adi"
        sql += " FROM " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += " " + KUL.tper + "uagacmas AS uagacmas ON uretimgc.a_cari_id = uagacmas.a_id INNER JOIN"
        sql += "             (SELECT        ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid, stkhmas.a_stok_id, stkhmas.a_mik AS a_gmik, stok.a_kod, "
        sql += "                                         stok.a_adi AS a_gstok_adi"
        sql += "               FROM            " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        ' The stkhmas alias here points at stkhdet, so the subquery returns one row per stock line
        ' with its own a_mik, a_ambar_id and a_tarih, not one row per movement header.
        sql += "                                         " + KUL.tper + "stkhdet AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                                         " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id INNER JOIN"
        sql += "                                         " + KUL.tfrm + "stok AS stok ON stkhmas.a_stok_id = stok.a_id"
        ' Worked case: a record with 2 type 51 lines and 3 type 52 lines yields 2 x 3 = 6 rows,
        ' because both derived tables join only on the record.
        sql += "               WHERE        (stkhmas.a_tur = 51) AND (stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")) AS Tbl_girisDepo ON uretimgc.a_tur = Tbl_girisDepo.a_tur AND "
        sql += "         uretimgc.a_id = Tbl_girisDepo.a_uretimid INNER JOIN"
        sql += "             (SELECT        ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid, stkhmas.a_stok_id, stkhmas.a_mik AS a_cmik, stok.a_kod AS a_ckod, "
        sql += "                                         stok.a_adi AS a_cstok_adi"
        sql += "               FROM            " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += "                                         " + KUL.tper + "stkhdet AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                                         " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id INNER JOIN"
        sql += "                                         " + KUL.tfrm + "stok AS stok ON stkhmas.a_stok_id = stok.a_id"
        ' The date range again applies to the line date of the type 52 lines.
        sql += "               WHERE        (stkhmas.a_tur = 52) AND (stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")) AS tbl_cikisdepo ON uretimgc.a_tur = tbl_cikisdepo.a_tur AND "
        sql += "         uretimgc.a_id = tbl_cikisdepo.a_uretimid"
        sql += " WHERE  uretimgc.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku()
        sql += " AND (uagacmas.a_isleyis =2)"
        If G_depo.Text <> XL_Tumu Then sql += " AND Tbl_girisDepo.a_id=" + Val(G_depo.SelectedValue).ToString
        If C_depo.Text <> XL_Tumu Then sql += " AND Tbl_cikisDepo.a_id=" + Val(C_depo.SelectedValue).ToString
        If CheckBox1.Checked = True Then If Val(TextBox3.Tag) <> 0 Then sql += Agac_Araligi("uagacmas.a_id")
        If CheckBox2.Checked = True Then If Val(TextBox2.Tag) <> 0 Then sql += " AND uagacmas.a_cari_id = " & Val(TextBox2.Tag)
        If ComboBox3.Text = XL_ONAYLI Then sql += " AND uretimgc.a_onay = 1"
        If ComboBox3.Text = XL_ONAYSIZ Then sql += " AND uretimgc.a_onay = 0"

        tb1 = SQL_TABLO(sql, "TE", 0, 0, 0)
        tb2 = SQL_TABLO(sql, "TE", 0, 0, 0)


        FR_Goster1 = New FR_Goster

        FR_Goster1.R_TUR = "DATA1" ' veri tipi
        ' A separate report layout, since this row set has line-level columns instead of
        ' a_ciktistok and a_birim.
        FR_Goster1.R_DOSYA = "r_uret01k.frx"
        FR_Goster1.R_VERI = tb1
        FR_Goster1.R_VERI1 = tb2
        FR_Goster1.R_SQL = ""
        FR_Goster1.MdiParent = F_ANA
        FR_Goster1.Show()

        FARE(Me, 0)

    End Sub
    ''' <summary>
    ''' Two-phase consumption report for a_isleyis = 0. The first phase returns the production
    ''' records, and the second returns the type 52 stock lines of exactly those records. All four
    ''' tables go to r_uret02.frx as DATA3.
    ''' </summary>
    Private Sub SarfiyatKayitlariDetay()
        Dim sql As String
        Dim tb1, tb2, tb3, tb4 As New DataTable
        Dim sa1 As String = ""
        Dim sa2 As String = ""
        Dim i As Integer = 0
        'TB1 TB2 DE MASTER KAYIT TB3,TB4 ALT DETAY 
        Dim FR_Goster1 As FR_Goster
        FARE(Me, 1)

        sql = ""
        ' a_uretimgcid is the key the second query needs. The id loop below reads it by this name,
        ' so renaming the alias would break the IN list.
        sql = "SELECT     uretimgc.a_id as a_uretimgcid, uretimgc.a_islemno, uretimgc.a_belgeno, uretimgc.a_tarih, uretimgc.a_ack, uretimgc.a_mebla AS a_uretilen, uagacmas.a_sipadi AS a_uretimadi, "
        sql += " stok.a_adi AS a_ciktistok, stok.a_birim, uagacmas.a_adet AS a_uretimadet, uagacmas.a_ack AS a_uretimack, uagacmas.a_sipozel1 AS a_uretimozellik1, "
        sql += " uagacmas.a_sipozel2 AS a_uretimozellik2, uagacmas.a_sipozel3 AS a_uretimozellik3, uagacmas.a_sipal AS a_sorumlu, uagacmas.a_isleyis,"
        sql += " '" + Replace(KUL.ADI, "'", "''") + "' as a_personel ,'" + Replace(KUL.FIRAD, "'", "''") + "' as a_firma ,'" + Replace(TbTarih1.TextBox1.Text, "'", "''") + "' as a_sectar1 , '" + Replace(TbTarih2.TextBox1.Text, "'", "''") + "' as a_sectar2"
        sql += " FROM  " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += " " + KUL.tper + "uagacmas AS uagacmas ON uretimgc.a_cari_id = uagacmas.a_id INNER JOIN"
        sql += " " + KUL.tfrm + "stok AS stok ON uagacmas.a_cari_id = stok.a_id INNER JOIN"
        sql += "     (SELECT     ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid"
        sql += "       FROM   " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += "                            " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                              " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id"
        sql += "       WHERE      (stkhmas.a_tur = 51) AND stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")"
        sql += "       AS Tbl_girisDepo ON uretimgc.a_tur = Tbl_girisDepo.a_tur AND uretimgc.a_id = Tbl_girisDepo.a_uretimid INNER JOIN"
        sql += "     (SELECT     ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid"
        sql += "       FROM      " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += "                              " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                              " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id"
        sql += "       WHERE      (stkhmas.a_tur = 52) AND stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")"
        sql += "       AS tbl_cikisdepo ON uretimgc.a_tur = tbl_cikisdepo.a_tur AND uretimgc.a_id = tbl_cikisdepo.a_uretimid"
        sql += " WHERE  uretimgc.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku()
        sql += " AND uagacmas.a_isleyis=0"
        If G_depo.Text <> XL_Tumu Then sql += " AND Tbl_girisDepo.a_id=" + Val(G_depo.SelectedValue).ToString
        If C_depo.Text <> XL_Tumu Then sql += " AND Tbl_cikisDepo.a_id=" + Val(C_depo.SelectedValue).ToString
        If CheckBox1.Checked = True Then If Val(TextBox3.Tag) <> 0 Then sql += Agac_Araligi("uagacmas.a_id")
        If CheckBox2.Checked = True Then If Val(TextBox2.Tag) <> 0 Then sql += " AND uagacmas.a_cari_id = " & Val(TextBox2.Tag)
        If ComboBox3.Text = XL_ONAYLI Then sql += " AND uretimgc.a_onay = 1"
        If ComboBox3.Text = XL_ONAYSIZ Then sql += " AND uretimgc.a_onay = 0"

        tb1 = SQL_TABLO(sql, "TE", 0, 0, 0)
        ' This assigns a reference, not a copy: R_VERI and R_VERI1 receive the same DataTable
        ' object.
        tb2 = tb1

        ' The method stops here when there are no records, after resetting FARE. This also keeps
        ' the IN list below from ever being empty, since "IN()" would be invalid SQL.
        If tb1.Rows.Count = 0 Then FARE(Me, 0) : MKUTU("Seçilen Kriterlere Uygun Kayıt Bulunamadı", "T", "Uyarı") : Exit Sub
        ' Builds the comma-separated id list. For ids 5, 8 and 13 the loop gives "5,8,13", because
        ' a comma follows every id except the last.
        For i = 0 To tb1.Rows.Count - 1
            sa1 &= NULN(tb1, i, "a_uretimgcid")
            If i <> tb1.Rows.Count - 1 Then sa1 += ","
        Next
        sql = ""
        ' The detail rows carry uretimgc.a_id as a_uretimid, and the report can link each of them
        ' to its master row through that column and a_uretimgcid.
        sql = "SELECT     uretimgc.a_tur, uretimgc.a_id AS a_uretimid, Stok.a_adi, stkhdet.a_mik , Stok.a_birim, Stok.a_barkod, Stok.a_grup1, Stok.a_grup2, Stok.a_grup3, Stok.a_grup4, "
        sql += " Stok.a_grup5, Stok.a_grup6"
        sql += " FROM " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += " " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        ' stkhdet is matched to its header on all three columns a_gc, a_tur and a_id, so lines of
        ' a different movement with the same id are not picked up.
        sql += " " + KUL.tper + "stkhdet AS stkhdet ON stkhmas.a_gc = stkhdet.a_gc AND stkhmas.a_tur = stkhdet.a_tur AND stkhmas.a_id = stkhdet.a_id INNER JOIN"
        sql += " " + KUL.tfrm + "stok as Stok ON stkhdet.a_stok_id = Stok.a_id "
        ' The numbers in sa1 come from the first query's result, so the detail set always matches
        ' the listed masters even if data changes in between.
        sql += " WHERE  (uretimgc.a_id IN(" + sa1 + "))"
        ' Only type 52 movement lines are listed. The type 51 side shows up only in the master
        ' query.
        sql += " AND (stkhmas.a_tur = 52)"
        tb3 = SQL_TABLO(sql, "T", 0, 0, 0)
        tb4 = tb3

        FR_Goster1 = New FR_Goster

        ' DATA3 comes with four tables: R_VERI and R_VERI1 are the master rows, and R_VERI2 and
        ' R_VERI3 are the detail rows (both pairs share one object).
        FR_Goster1.R_TUR = "DATA3" ' veri tipi
        FR_Goster1.R_DOSYA = "r_uret02.frx"
        FR_Goster1.R_VERI = tb1
        FR_Goster1.R_VERI1 = tb2
        FR_Goster1.R_VERI2 = tb3
        FR_Goster1.R_VERI3 = tb4
        FR_Goster1.R_SQL = ""
        FR_Goster1.MdiParent = F_ANA
        FR_Goster1.Show()

        FARE(Me, 0)
    End Sub
    ''' <summary>
    ''' Summary variant for a_isleyis = 0 that groups records by recipe and sums a_mebla, with the
    ''' stock lines summed per record and stock name. It applies no approval filter and has no
    ''' empty-result check before opening r_uret03.frx.
    ''' </summary>
    Private Sub SarfiyatKayitlariOzet()
        Dim sql As String
        Dim tb1, tb2, tb3, tb4 As New DataTable
        Dim sa1 As String = ""
        Dim i As Integer = 0
        'TB1 TB2 DE MASTER KAYIT TB3,TB4 ALT DETAY 
        Dim FR_Goster1 As FR_Goster
        FARE(Me, 1)

        sql = ""
        ' Summing over the GROUP BY below gives one row per recipe. Worked case: three records of
        ' one recipe with a_mebla 4, 6 and 10 produce a single row with a_uretilen 20.
        sql = "SELECT   Sum(uretimgc.a_mebla) AS a_uretilen, uagacmas.a_sipadi AS a_uretimadi, "
        sql += " stok.a_adi AS a_ciktistok, stok.a_birim, uagacmas.a_adet AS a_uretimadet, uagacmas.a_ack AS a_uretimack, uagacmas.a_sipozel1 AS a_uretimozellik1, "
        sql += " uagacmas.a_sipozel2 AS a_uretimozellik2, uagacmas.a_sipozel3 AS a_uretimozellik3, uagacmas.a_sipal AS a_sorumlu, uagacmas.a_id AS a_agacid,"
        sql += " '" + Replace(KUL.ADI, "'", "''") + "' as a_personel ,'" + Replace(KUL.FIRAD, "'", "''") + "' as a_firma ,'" + Replace(TbTarih1.TextBox1.Text, "'", "''") + "' as a_sectar1 , '" + Replace(TbTarih2.TextBox1.Text, "'", "''") + "' as a_sectar2"
        sql += " FROM  " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += " " + KUL.tper + "uagacmas AS uagacmas ON uretimgc.a_cari_id = uagacmas.a_id INNER JOIN"
        sql += " " + KUL.tfrm + "stok AS stok ON uagacmas.a_cari_id = stok.a_id INNER JOIN"
        sql += "     (SELECT     ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid"
        sql += "       FROM   " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += "                            " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                              " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id"
        sql += "       WHERE      (stkhmas.a_tur = 51) AND stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")"
        sql += "       AS Tbl_girisDepo ON uretimgc.a_tur = Tbl_girisDepo.a_tur AND uretimgc.a_id = Tbl_girisDepo.a_uretimid INNER JOIN"
        sql += "     (SELECT     ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid"
        sql += "       FROM      " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += "                              " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                              " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id"
        sql += "       WHERE      (stkhmas.a_tur = 52) AND stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")"
        sql += "       AS tbl_cikisdepo ON uretimgc.a_tur = tbl_cikisdepo.a_tur AND uretimgc.a_id = tbl_cikisdepo.a_uretimid"
        sql += " WHERE  uretimgc.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku()
        sql += " AND uagacmas.a_isleyis=0"
        If G_depo.Text <> XL_Tumu Then sql += " AND Tbl_girisDepo.a_id=" + Val(G_depo.SelectedValue).ToString
        If C_depo.Text <> XL_Tumu Then sql += " AND Tbl_cikisDepo.a_id=" + Val(C_depo.SelectedValue).ToString
        If CheckBox1.Checked = True Then If Val(TextBox3.Tag) <> 0 Then sql += Agac_Araligi("uagacmas.a_id")
        If CheckBox2.Checked = True Then If Val(TextBox2.Tag) <> 0 Then sql += " AND uagacmas.a_cari_id = " & Val(TextBox2.Tag)
        ' Every non-aggregated column in the SELECT must also appear here, or the server rejects
        ' the query. The quoted header columns are constants and do not need to be listed.
        sql += " GROUP BY uagacmas.a_sipadi, stok.a_adi, stok.a_birim, uagacmas.a_adet, uagacmas.a_ack, uagacmas.a_sipozel1, uagacmas.a_sipozel2, uagacmas.a_sipozel3, "
        sql += " uagacmas.a_sipal, uagacmas.a_id "

        tb1 = SQL_TABLO(sql, "TE", 0, 0, 0)
        tb2 = tb1

        sql = ""
        ' Detail quantities are summed per record and per stock name. Two lines of the same stock
        ' in one record, with 3 and 2, give one row with a_mik 5.
        sql = "SELECT     uretimgc.a_tur, uretimgc.a_id AS a_uretimid, Stok.a_adi, Sum(stkhdet.a_mik) as a_mik, uretimgc.a_cari_id"
        sql += " FROM " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += " " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += " " + KUL.tper + "stkhdet AS stkhdet ON stkhmas.a_gc = stkhdet.a_gc AND stkhmas.a_tur = stkhdet.a_tur AND stkhmas.a_id = stkhdet.a_id INNER JOIN"
        sql += " " + KUL.tfrm + "stok as Stok ON stkhdet.a_stok_id = Stok.a_id "
        sql += " WHERE     (stkhmas.a_tur = 52) "
        ' This builder does not build an id list from the first result. It repeats the master
        ' filters in a subquery to select the record ids, so any filter changed in the master
        ' query has to be changed here as well.
        sql += " AND (uretimgc.a_id IN("
        sql += " SELECT   uretimgc.a_id"
        sql += " FROM  " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += " " + KUL.tper + "uagacmas AS uagacmas ON uretimgc.a_cari_id = uagacmas.a_id INNER JOIN"
        sql += " " + KUL.tfrm + "stok AS stok ON uagacmas.a_cari_id = stok.a_id INNER JOIN"
        sql += "     (SELECT     ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid"
        sql += "       FROM   " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += "                            " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                              " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id"
        sql += "       WHERE      (stkhmas.a_tur = 51) AND stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")"
        sql += "       AS Tbl_girisDepo ON uretimgc.a_tur = Tbl_girisDepo.a_tur AND uretimgc.a_id = Tbl_girisDepo.a_uretimid INNER JOIN"
        sql += "     (SELECT     ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid"
        sql += "       FROM      " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += "                              " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                              " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id"
        sql += "       WHERE      (stkhmas.a_tur = 52) AND stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")"
        sql += "       AS tbl_cikisdepo ON uretimgc.a_tur = tbl_cikisdepo.a_tur AND uretimgc.a_id = tbl_cikisdepo.a_uretimid"
        sql += " WHERE  uretimgc.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku()
        sql += " AND (stkhmas.a_tur = 52)"
        If G_depo.Text <> XL_Tumu Then sql += " AND Tbl_girisDepo.a_id=" + Val(G_depo.SelectedValue).ToString
        If C_depo.Text <> XL_Tumu Then sql += " AND Tbl_cikisDepo.a_id=" + Val(C_depo.SelectedValue).ToString
        If CheckBox1.Checked = True Then If Val(TextBox3.Tag) <> 0 Then sql += Agac_Araligi("uagacmas.a_id")
        If CheckBox2.Checked = True Then If Val(TextBox2.Tag) <> 0 Then sql += " AND uagacmas.a_cari_id = " & Val(TextBox2.Tag)
        sql += " ))"
        ' Grouping by Stok.a_adi merges different stock records that share a name within one
        ' record.
        sql += " GROUP BY uretimgc.a_tur, uretimgc.a_id, Stok.a_adi, uretimgc.a_cari_id"
        tb3 = SQL_TABLO(sql, "T", 0, 0, 0)

        tb4 = tb3

        FR_Goster1 = New FR_Goster

        FR_Goster1.R_TUR = "DATA3" ' veri tipi
        FR_Goster1.R_DOSYA = "r_uret03.frx"
        FR_Goster1.R_VERI = tb1
        FR_Goster1.R_VERI1 = tb2
        FR_Goster1.R_VERI2 = tb3
        FR_Goster1.R_VERI3 = tb4
        FR_Goster1.R_SQL = ""
        FR_Goster1.MdiParent = F_ANA
        FR_Goster1.Show()

        FARE(Me, 0)
    End Sub
    ''' <summary>
    ''' Flat cost report. It pairs each type 51 line and each type 52 line of a record with their
    ''' quantities, unit prices, amounts, depots and stocks, plus the recipe, the personnel and the
    ''' last user. The result goes once, plus a copy, to r_uret04.frx as DATA1.
    ''' </summary>
    Private Sub SarfiyatKayitlariMaliyet()
        Dim sql As String
        Dim tb1, tb2 As New DataTable
        Dim sa1 As String = ""
        Dim i As Integer = 0
        Dim FR_Goster1 As FR_Goster
        FARE(Me, 1)

        ' The company name is quoted for the header the same way as in the other builders. UID is
        ' the record id the report can group on.
        sql = "  select UGC.a_id UID,UGC.a_tarih,ugc.a_ack uretimACK, UGC.a_belgeno UBELGENO,'" + Replace(KUL.FIRAD, "'", "''") + "' as a_firma,"
        sql += " GD.a_mik GMIK,GD.a_brmfiy GBRMFIY,gd.a_tutar GSATTUT, GS.a_adi GSTOKADI, GAM.a_adi GAMBAR,"
        sql += " CD.a_mik CMIK,CD.a_brmfiy CBRMFIY,CD.a_tutar CSATTUT, CS.a_adi CSTOKADI, CAM.a_adi CAMBAR,"
        sql += " PER.a_adi PERSONEL,USR.a_adi SONDUZENLEYEN ,REC.a_sipadi RECETEADI,REC.a_kod RECETEKODU, REC.a_bno RECETENO,"
        ' BASTAR and SONTAR are the raw Deger_Oku expressions, so the report receives the range as
        ' evaluated by the server rather than the typed text.
        sql += " " + TbTarih1.Deger_Oku() + " BASTAR  , " + TbTarih2.Deger_Oku() + " SONTAR "
        ' The table names are written with a fixed tbl_001_ prefix, which the Replace at the run
        ' call rewrites to KUL.tfrm. tbl_user does not contain that prefix and stays unchanged.
        sql += " FROM tbl_001_01_uretimgc  UGC "
        ' Type 52 lines are reached through uretimgc.a_banka_id, while the other builders reach
        ' their type 52 movements through a_kasa_id and stkhmas.
        sql += " INNER JOIN tbl_001_01_stkhdet CD ON UGC.a_banka_id=CD.a_id and cd.a_tur=52"
        ' Type 51 lines hang off a_kasa_id. With 2 such lines and 3 type 52 lines, one record
        ' yields 6 rows, because both detail joins use the record only.
        sql += " INNER JOIN tbl_001_01_stkhdet GD ON UGC.a_kasa_id=GD.a_id and GD.a_tur=51"
        sql += " INNER JOIN tbl_001_stok AS GS ON GS.a_id=GD.a_stok_id"
        sql += " INNER JOIN tbl_001_stok AS CS ON CS.a_id=CD.a_stok_id"
        ' The user and personnel joins are left joins, so a record with no matching a_muser or
        ' a_per_id keeps its rows with NULL names. All other joins are inner and drop the record
        ' when a side is missing.
        sql += " LEFT JOIN tbl_user AS USR ON USR.a_id=UGC.a_muser"
        sql += " LEFT JOIN tbl_001_personel PER ON PER.a_id=UGC.a_per_id"
        sql += " INNER JOIN tbl_001_ambar AS GAM ON GAM.a_id=GD.a_ambar_id"
        sql += " INNER JOIN tbl_001_ambar AS CAM ON CAM.a_id=CD.a_ambar_id"
        sql += " INNER JOIN tbl_001_01_uagacmas AS REC ON REC.a_id=UGC.a_cari_id"
        ' Only the record date filters here. There is no a_isleyis or approval condition, so every
        ' recipe kind and every approval state appears.
        sql += " WHERE  UGC.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku()
        ' Depot filters test the line-level depot aliases directly, because this query has no
        ' derived depot tables.
        If G_depo.Text <> XL_Tumu Then sql += " AND GAM.a_id=" + Val(G_depo.SelectedValue).ToString
        If C_depo.Text <> XL_Tumu Then sql += " AND CAM.a_id=" + Val(C_depo.SelectedValue).ToString
        ' The range column is passed as REC.a_id because the recipe table has that alias in this
        ' query.
        If CheckBox1.Checked = True Then If Val(TextBox3.Tag) <> 0 Then sql += Agac_Araligi("REC.a_id")
        If CheckBox2.Checked = True Then If Val(TextBox2.Tag) <> 0 Then sql += " AND REC.a_cari_id = " & Val(TextBox2.Tag)

        ' Replace rewrites every "tbl_001_" in the text, including table names such as
        ' tbl_001_01_uretimgc, which becomes KUL.tfrm followed by "01_uretimgc".
        tb1 = SQL_TABLO(sql.Replace("tbl_001_", KUL.tfrm), "T", 0, 0, 0)
        ' Unlike the other builders, the second table is an independent Copy, renamed to VERI2 so
        ' the two tables have distinct names.
        tb2 = tb1.Copy : tb2.TableName = "VERI2"

        FR_Goster1 = New FR_Goster

        FR_Goster1.R_TUR = "DATA1" ' veri tipi
        FR_Goster1.R_DOSYA = "r_uret04.frx"
        FR_Goster1.R_VERI = tb1
        FR_Goster1.R_VERI1 = tb2
        FR_Goster1.R_SQL = ""
        FR_Goster1.MdiParent = F_ANA
        FR_Goster1.Show()

        FARE(Me, 0)
    End Sub


    ''' <summary>
    ''' Opens the STOK_Y picker modally. A non-empty KOD stores the stock id in TextBox2.Tag, which
    ''' the pre-check in SimpleButton2_Click and the builders' stock filters read.
    ''' </summary>
    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Dim STOK_BUL As New STOK_Y
        STOK_BUL.ShowDialog() : If STOK_BUL.KOD <> "" Then
            TextBox2.Tag = STOK_BUL.ID : TextBox2.Text = STOK_BUL.KOD : Label10.Text = STOK_BUL.ADI
        End If : STOK_BUL.Dispose()
    End Sub
    ''' <summary>
    ''' The recipe range on the column Alan: from the start recipe (TextBox3.Tag) to the end recipe
    ''' (TextBox1.Tag), or from the start recipe on when no end recipe is picked.
    ''' </summary>
    Private Function Agac_Araligi(ByVal Alan As String) As String
        ' Worked case with column uagacmas.a_id: a start tag of 12 and an end tag of 0 give " AND
        ' uagacmas.a_id >= 12"; with an end tag of 20 they give " AND uagacmas.a_id BETWEEN 12 AND
        ' 20". The ids themselves bound the range, so it depends on id order and not on code
        ' order.
        If Val(TextBox1.Tag) = 0 Then Return " AND " & Alan & " >= " & Val(TextBox3.Tag)
        Return " AND " & Alan & " BETWEEN " & Val(TextBox3.Tag) & " AND " & Val(TextBox1.Tag)
    End Function
    ''' <summary>
    ''' The recipe pickers are usable only while the filter is on. The builders check
    ''' CheckBox1.Checked themselves, so tags left over from an earlier pick are ignored once the
    ''' box is cleared.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            GroupBox1.Enabled = True
        Else
            GroupBox1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for the stock filter group. The pre-check and the builders test
    ''' CheckBox2.Checked rather than the group's Enabled state.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            GroupBox2.Enabled = True
        Else
            GroupBox2.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Resolves a typed stock code to its id and name through VT_BILGI on the a_kod column. Because
    ''' this runs on every focus loss, the result replaces any id set earlier by the picker.
    ''' </summary>
    Private Sub TextBox2_LostFocus(sender As Object, e As EventArgs) Handles TextBox2.LostFocus
        TextBox2.Tag = VT_BILGI(KUL.tfrm + "stok", "a_kod", "a_id", TextBox2.Text)
        Label10.Text = VT_BILGI(KUL.tfrm + "stok", "a_kod", "a_adi", TextBox2.Text)
    End Sub
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
    End Sub
    ''' <summary>
    ''' F3 in the stock box opens the same picker as SimpleButton4.
    ''' </summary>
    Private Sub TextBox2_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.F3 Then
            Call SimpleButton4_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' F3 in the start recipe box opens the picker for Yer 1.
    ''' </summary>
    Private Sub TextBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.F3 Then
            Call Agac_Bul(1)
        End If
    End Sub
    ''' <summary>
    ''' F3 in the end recipe box opens the picker for Yer 2.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.F3 Then
            Call Agac_Bul(2)
        End If
    End Sub
    ''' <summary>
    ''' Two-phase consumption report for a_isleyis = 1. The master rows come per recipe detail line,
    ''' as in UretimKayitlariTers, and the detail phase is the same as in SarfiyatKayitlariDetay.
    ''' The result goes to r_uret02_01.frx.
    ''' </summary>
    Private Sub SarfiyatKayitlariDetayTers()
        Dim sql As String
        Dim tb1, tb2, tb3, tb4 As New DataTable
        Dim sa1 As String = ""
        Dim sa2 As String = ""
        Dim i As Integer = 0
        'TB1 TB2 DE MASTER KAYIT TB3,TB4 ALT DETAY 
        Dim FR_Goster1 As FR_Goster
        FARE(Me, 1)

        sql = ""
        ' A record whose recipe has n detail lines appears n times in the master result, and its
        ' id appears n times in sa1. IN ignores the duplicates, so each type 52 line is still
        ' fetched once.
        sql = "SELECT     uretimgc.a_id as a_uretimgcid, uretimgc.a_islemno, uretimgc.a_belgeno, uretimgc.a_tarih, uretimgc.a_ack, uretimgc.a_mebla * uagacdet.a_mik AS a_uretilen, uagacmas.a_sipadi AS a_uretimadi, "
        sql += " stok.a_adi AS a_ciktistok, stok.a_birim, uagacmas.a_adet AS a_uretimadet, uagacmas.a_ack AS a_uretimack, uagacmas.a_sipozel1 AS a_uretimozellik1, "
        sql += " uagacmas.a_sipozel2 AS a_uretimozellik2, uagacmas.a_sipozel3 AS a_uretimozellik3, uagacmas.a_sipal AS a_sorumlu, uagacmas.a_isleyis,"
        sql += " '" + Replace(KUL.ADI, "'", "''") + "' as a_personel ,'" + Replace(KUL.FIRAD, "'", "''") + "' as a_firma ,'" + Replace(TbTarih1.TextBox1.Text, "'", "''") + "' as a_sectar1 , '" + Replace(TbTarih2.TextBox1.Text, "'", "''") + "' as a_sectar2"
        sql += " FROM  " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += " " + KUL.tper + "uagacmas AS uagacmas ON uretimgc.a_cari_id = uagacmas.a_id INNER JOIN"
        sql += " " + KUL.tper + "uagacdet AS uagacdet ON uagacmas.a_tur = uagacdet.a_tur AND uagacmas.a_id = uagacdet.a_id INNER JOIN"
        sql += " " + KUL.tfrm + "stok AS stok ON uagacdet.a_stok_id = stok.a_id INNER JOIN"
        sql += "     (SELECT     ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid"
        sql += "       FROM   " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += "                            " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                              " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id"
        sql += "       WHERE      (stkhmas.a_tur = 51) AND stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")"
        sql += "       AS Tbl_girisDepo ON uretimgc.a_tur = Tbl_girisDepo.a_tur AND uretimgc.a_id = Tbl_girisDepo.a_uretimid INNER JOIN"
        sql += "     (SELECT     ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid"
        sql += "       FROM      " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += "                              " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                              " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id"
        sql += "       WHERE      (stkhmas.a_tur = 52) AND stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")"
        sql += "       AS tbl_cikisdepo ON uretimgc.a_tur = tbl_cikisdepo.a_tur AND uretimgc.a_id = tbl_cikisdepo.a_uretimid"
        sql += " WHERE  uretimgc.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku()
        sql += " AND (uagacmas.a_isleyis =1)"
        If G_depo.Text <> XL_Tumu Then sql += " AND Tbl_girisDepo.a_id=" + Val(G_depo.SelectedValue).ToString
        If C_depo.Text <> XL_Tumu Then sql += " AND Tbl_cikisDepo.a_id=" + Val(C_depo.SelectedValue).ToString
        If CheckBox1.Checked = True Then If Val(TextBox3.Tag) <> 0 Then sql += Agac_Araligi("uagacmas.a_id")
        If CheckBox2.Checked = True Then If Val(TextBox2.Tag) <> 0 Then sql += " AND uagacmas.a_cari_id = " & Val(TextBox2.Tag)
        If ComboBox3.Text = XL_ONAYLI Then sql += " AND uretimgc.a_onay = 1"
        If ComboBox3.Text = XL_ONAYSIZ Then sql += " AND uretimgc.a_onay = 0"

        tb1 = SQL_TABLO(sql, "TE", 0, 0, 0)
        tb2 = tb1

        ' The early exit keeps sa1 from staying empty and resets FARE before the message box.
        If tb1.Rows.Count = 0 Then FARE(Me, 0) : MKUTU("Seçilen Kriterlere Uygun Kayıt Bulunamadı", "T", "Uyarı") : Exit Sub
        For i = 0 To tb1.Rows.Count - 1
            sa1 &= NULN(tb1, i, "a_uretimgcid")
            If i <> tb1.Rows.Count - 1 Then sa1 += ","
        Next
        sql = ""
        sql = "SELECT     uretimgc.a_tur, uretimgc.a_id AS a_uretimid, Stok.a_adi, stkhdet.a_mik , Stok.a_birim, Stok.a_barkod, Stok.a_grup1, Stok.a_grup2, Stok.a_grup3, Stok.a_grup4, "
        sql += " Stok.a_grup5, Stok.a_grup6"
        sql += " FROM " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += " " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += " " + KUL.tper + "stkhdet AS stkhdet ON stkhmas.a_gc = stkhdet.a_gc AND stkhmas.a_tur = stkhdet.a_tur AND stkhmas.a_id = stkhdet.a_id INNER JOIN"
        sql += " " + KUL.tfrm + "stok as Stok ON stkhdet.a_stok_id = Stok.a_id "
        sql += " WHERE  (uretimgc.a_id IN(" + sa1 + "))"
        sql += " AND (stkhmas.a_tur = 52)"
        tb3 = SQL_TABLO(sql, "T", 0, 0, 0)
        tb4 = tb3

        FR_Goster1 = New FR_Goster

        FR_Goster1.R_TUR = "DATA3" ' veri tipi
        ' A separate layout from r_uret02.frx, because the master rows here are per recipe detail
        ' line.
        FR_Goster1.R_DOSYA = "r_uret02_01.frx"
        FR_Goster1.R_VERI = tb1
        FR_Goster1.R_VERI1 = tb2
        FR_Goster1.R_VERI2 = tb3
        FR_Goster1.R_VERI3 = tb4
        FR_Goster1.R_SQL = ""
        FR_Goster1.MdiParent = F_ANA
        FR_Goster1.Show()

        FARE(Me, 0)
    End Sub
    ''' <summary>
    ''' Two-phase consumption report for a_isleyis = 2. Master rows pair the record with its type 51
    ''' stock lines, and the type 52 lines come from the id list. The result goes to
    ''' r_uret02_01k.frx.
    ''' </summary>
    Private Sub SarfiyatKayitlariDetayKarkas()
        Dim sql As String
        Dim tb1, tb2, tb3, tb4 As New DataTable
        Dim sa1 As String = ""
        Dim sa2 As String = ""
        Dim i As Integer = 0
        'TB1 TB2 DE MASTER KAYIT TB3,TB4 ALT DETAY 
        Dim FR_Goster1 As FR_Goster
        FARE(Me, 1)

        sql = ""
        sql = "SELECT     uretimgc.a_id as a_uretimgcid, uretimgc.a_islemno, uretimgc.a_belgeno, uretimgc.a_tarih, uretimgc.a_ack, uagacmas.a_sipadi AS a_uretimadi, "
        sql += " uagacmas.a_adet AS a_uretimadet, uagacmas.a_ack AS a_uretimack, uagacmas.a_sipozel1 AS a_uretimozellik1, "
        sql += " uagacmas.a_sipozel2 AS a_uretimozellik2, uagacmas.a_sipozel3 AS a_uretimozellik3, uagacmas.a_sipal AS a_sorumlu, uagacmas.a_isleyis,"
        ' a_uretilen is the quantity of each type 51 line, not uretimgc.a_mebla, and c_kod and
        ' a_cstok name the stock of that line.
        sql += " Tbl_girisDepo.a_mik AS a_uretilen, Tbl_girisDepo.c_kod, Tbl_girisDepo.a_cstok,"
        sql += " '" + Replace(KUL.ADI, "'", "''") + "' as a_personel ,'" + Replace(KUL.FIRAD, "'", "''") + "' as a_firma ,'" + Replace(TbTarih1.TextBox1.Text, "'", "''") + "' as a_sectar1 , '" + Replace(TbTarih2.TextBox1.Text, "'", "''") + "' as a_sectar2"
        sql += " FROM  " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += " " + KUL.tper + "uagacmas AS uagacmas ON uretimgc.a_cari_id = uagacmas.a_id INNER JOIN"
        ' Only the type 51 side is read per line. The type 52 subquery still uses stkhmas headers,
        ' so the record rows multiply only by the number of type 51 lines.
        sql += "     (SELECT     ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid, stkhmas.a_mik, stok.a_kod AS c_kod, stok.a_adi AS a_cstok"
        sql += "       FROM   " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += "                            " + KUL.tper + "stkhdet AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                              " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id  INNER JOIN"
        sql += "                              " + KUL.tfrm + "stok AS stok ON stkhmas.a_stok_id = stok.a_id"
        sql += "       WHERE      (stkhmas.a_tur = 51) AND stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")"
        sql += "       AS Tbl_girisDepo ON uretimgc.a_tur = Tbl_girisDepo.a_tur AND uretimgc.a_id = Tbl_girisDepo.a_uretimid INNER JOIN"
        sql += "     (SELECT     ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid"
        sql += "       FROM      " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += "                              " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                              " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id"
        sql += "       WHERE      (stkhmas.a_tur = 52) AND stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")"
        sql += "       AS tbl_cikisdepo ON uretimgc.a_tur = tbl_cikisdepo.a_tur AND uretimgc.a_id = tbl_cikisdepo.a_uretimid"
        sql += " WHERE  uretimgc.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku()
        sql += " AND (uagacmas.a_isleyis =2)"
        If G_depo.Text <> XL_Tumu Then sql += " AND Tbl_girisDepo.a_id=" + Val(G_depo.SelectedValue).ToString
        If C_depo.Text <> XL_Tumu Then sql += " AND Tbl_cikisDepo.a_id=" + Val(C_depo.SelectedValue).ToString
        If CheckBox1.Checked = True Then If Val(TextBox3.Tag) <> 0 Then sql += Agac_Araligi("uagacmas.a_id")
        If CheckBox2.Checked = True Then If Val(TextBox2.Tag) <> 0 Then sql += " AND uagacmas.a_cari_id = " & Val(TextBox2.Tag)
        If ComboBox3.Text = XL_ONAYLI Then sql += " AND uretimgc.a_onay = 1"
        If ComboBox3.Text = XL_ONAYSIZ Then sql += " AND uretimgc.a_onay = 0"

        tb1 = SQL_TABLO(sql, "TE", 0, 0, 0)
        tb2 = tb1

        If tb1.Rows.Count = 0 Then FARE(Me, 0) : MKUTU("Seçilen Kriterlere Uygun Kayıt Bulunamadı", "T", "Uyarı") : Exit Sub
        For i = 0 To tb1.Rows.Count - 1
            sa1 &= NULN(tb1, i, "a_uretimgcid")
            If i <> tb1.Rows.Count - 1 Then sa1 += ","
        Next
        sql = ""
        sql = "SELECT     uretimgc.a_tur, uretimgc.a_id AS a_uretimid, Stok.a_adi, stkhdet.a_mik , Stok.a_birim, Stok.a_barkod, Stok.a_grup1, Stok.a_grup2, Stok.a_grup3, Stok.a_grup4, "
        sql += " Stok.a_grup5, Stok.a_grup6"
        sql += " FROM " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += " " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += " " + KUL.tper + "stkhdet AS stkhdet ON stkhmas.a_gc = stkhdet.a_gc AND stkhmas.a_tur = stkhdet.a_tur AND stkhmas.a_id = stkhdet.a_id INNER JOIN"
        sql += " " + KUL.tfrm + "stok as Stok ON stkhdet.a_stok_id = Stok.a_id "
        sql += " WHERE  (uretimgc.a_id IN(" + sa1 + "))"
        sql += " AND (stkhmas.a_tur = 52)"
        tb3 = SQL_TABLO(sql, "T", 0, 0, 0)
        tb4 = tb3

        FR_Goster1 = New FR_Goster

        FR_Goster1.R_TUR = "DATA3" ' veri tipi
        FR_Goster1.R_DOSYA = "r_uret02_01k.frx"
        FR_Goster1.R_VERI = tb1
        FR_Goster1.R_VERI1 = tb2
        FR_Goster1.R_VERI2 = tb3
        FR_Goster1.R_VERI3 = tb4
        FR_Goster1.R_SQL = ""
        FR_Goster1.MdiParent = F_ANA
        FR_Goster1.Show()

        FARE(Me, 0)
    End Sub
    ''' <summary>
    ''' Summary variant for a_isleyis = 1 that keeps per-line master rows and builds the id list
    ''' from them. The stock lines are summed per record and stock name for r_uret03_01.frx, and no
    ''' approval filter is applied.
    ''' </summary>
    Private Sub SarfiyatKayitlariOzetTers()
        Dim sql As String
        Dim tb1, tb2, tb3, tb4 As New DataTable
        Dim sa1 As String = ""
        Dim sa2 As String = ""
        Dim i As Integer = 0
        'TB1 TB2 DE MASTER KAYIT TB3,TB4 ALT DETAY 
        Dim FR_Goster1 As FR_Goster
        FARE(Me, 1)

        sql = ""
        sql = "SELECT     uretimgc.a_id as a_uretimgcid, uretimgc.a_islemno, uretimgc.a_belgeno, uretimgc.a_tarih, uretimgc.a_ack, uretimgc.a_mebla * uagacdet.a_mik AS a_uretilen, uagacmas.a_sipadi AS a_uretimadi, "
        sql += " stok.a_adi AS a_ciktistok, stok.a_birim, uagacmas.a_adet AS a_uretimadet, uagacmas.a_ack AS a_uretimack, uagacmas.a_sipozel1 AS a_uretimozellik1, "
        sql += " uagacmas.a_sipozel2 AS a_uretimozellik2, uagacmas.a_sipozel3 AS a_uretimozellik3, uagacmas.a_sipal AS a_sorumlu, uagacmas.a_isleyis,"
        sql += " '" + Replace(KUL.ADI, "'", "''") + "' as a_personel ,'" + Replace(KUL.FIRAD, "'", "''") + "' as a_firma ,'" + Replace(TbTarih1.TextBox1.Text, "'", "''") + "' as a_sectar1 , '" + Replace(TbTarih2.TextBox1.Text, "'", "''") + "' as a_sectar2"
        sql += " FROM  " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += " " + KUL.tper + "uagacmas AS uagacmas ON uretimgc.a_cari_id = uagacmas.a_id INNER JOIN"
        sql += " " + KUL.tper + "uagacdet AS uagacdet ON uagacmas.a_tur = uagacdet.a_tur AND uagacmas.a_id = uagacdet.a_id INNER JOIN"
        sql += " " + KUL.tfrm + "stok AS stok ON uagacdet.a_stok_id = stok.a_id INNER JOIN"
        sql += "     (SELECT     ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid"
        sql += "       FROM   " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += "                            " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                              " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id"
        sql += "       WHERE      (stkhmas.a_tur = 51) AND stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")"
        sql += "       AS Tbl_girisDepo ON uretimgc.a_tur = Tbl_girisDepo.a_tur AND uretimgc.a_id = Tbl_girisDepo.a_uretimid INNER JOIN"
        sql += "     (SELECT     ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid"
        sql += "       FROM      " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += "                              " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                              " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id"
        sql += "       WHERE      (stkhmas.a_tur = 52) AND stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")"
        sql += "       AS tbl_cikisdepo ON uretimgc.a_tur = tbl_cikisdepo.a_tur AND uretimgc.a_id = tbl_cikisdepo.a_uretimid"
        sql += " WHERE  uretimgc.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku()
        sql += " AND (uagacmas.a_isleyis =1)"
        If G_depo.Text <> XL_Tumu Then sql += " AND Tbl_girisDepo.a_id=" + Val(G_depo.SelectedValue).ToString
        If C_depo.Text <> XL_Tumu Then sql += " AND Tbl_cikisDepo.a_id=" + Val(C_depo.SelectedValue).ToString
        If CheckBox1.Checked = True Then If Val(TextBox3.Tag) <> 0 Then sql += Agac_Araligi("uagacmas.a_id")
        If CheckBox2.Checked = True Then If Val(TextBox2.Tag) <> 0 Then sql += " AND uagacmas.a_cari_id = " & Val(TextBox2.Tag)

        tb1 = SQL_TABLO(sql, "TE", 0, 0, 0)
        tb2 = tb1

        If tb1.Rows.Count = 0 Then FARE(Me, 0) : MKUTU("Seçilen Kriterlere Uygun Kayıt Bulunamadı", "T", "Uyarı") : Exit Sub
        For i = 0 To tb1.Rows.Count - 1
            sa1 &= NULN(tb1, i, "a_uretimgcid")
            If i <> tb1.Rows.Count - 1 Then sa1 += ","
        Next
        sql = ""
        ' Quantities are summed per record and stock name. Lines of 4 and 1 for the same stock in
        ' one record give a_mik 5.
        sql = "SELECT     uretimgc.a_tur, uretimgc.a_id AS a_uretimid, Stok.a_adi, Sum(stkhdet.a_mik) as a_mik, uretimgc.a_cari_id"
        sql += " FROM " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += " " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += " " + KUL.tper + "stkhdet AS stkhdet ON stkhmas.a_gc = stkhdet.a_gc AND stkhmas.a_tur = stkhdet.a_tur AND stkhmas.a_id = stkhdet.a_id INNER JOIN"
        sql += " " + KUL.tfrm + "stok as Stok ON stkhdet.a_stok_id = Stok.a_id "
        sql += " WHERE     (stkhmas.a_tur = 52) "
        ' The id list comes from the master rows, unlike SarfiyatKayitlariOzet, which repeats the
        ' filters in a subquery.
        sql += " AND (uretimgc.a_id IN(" + sa1 + "))"
        sql += " GROUP BY uretimgc.a_tur, uretimgc.a_id, Stok.a_adi, uretimgc.a_cari_id"
        tb3 = SQL_TABLO(sql, "T", 0, 0, 0)

        tb4 = tb3

        FR_Goster1 = New FR_Goster

        FR_Goster1.R_TUR = "DATA3" ' veri tipi
        FR_Goster1.R_DOSYA = "r_uret03_01.frx"
        FR_Goster1.R_VERI = tb1
        FR_Goster1.R_VERI1 = tb2
        FR_Goster1.R_VERI2 = tb3
        FR_Goster1.R_VERI3 = tb4
        FR_Goster1.R_SQL = ""
        FR_Goster1.MdiParent = F_ANA
        FR_Goster1.Show()

        FARE(Me, 0)
    End Sub
    ''' <summary>
    ''' Cost variant for a_isleyis = 1. The master rows are as in SarfiyatKayitlariDetayTers, and
    ''' the type 52 lines are summed by quantity and amount per stock and unit price for
    ''' r_uret04_01.frx.
    ''' </summary>
    Private Sub SarfiyatKayitlariMaliyetTers()
        Dim sql As String
        Dim tb1, tb2, tb3, tb4 As New DataTable
        Dim sa1 As String = ""
        Dim sa2 As String = ""
        Dim i As Integer = 0
        'TB1 TB2 DE MASTER KAYIT TB3,TB4 ALT DETAY 
        Dim FR_Goster1 As FR_Goster
        FARE(Me, 1)

        sql = ""
        sql = "SELECT     uretimgc.a_id as a_uretimgcid, uretimgc.a_islemno, uretimgc.a_belgeno, uretimgc.a_tarih, uretimgc.a_ack, uretimgc.a_mebla * uagacdet.a_mik AS a_uretilen, uagacmas.a_sipadi AS a_uretimadi, "
        sql += " stok.a_adi AS a_ciktistok, stok.a_birim, uagacmas.a_adet AS a_uretimadet, uagacmas.a_ack AS a_uretimack, uagacmas.a_sipozel1 AS a_uretimozellik1, "
        sql += " uagacmas.a_sipozel2 AS a_uretimozellik2, uagacmas.a_sipozel3 AS a_uretimozellik3, uagacmas.a_sipal AS a_sorumlu, uagacmas.a_isleyis,"
        sql += " '" + Replace(KUL.ADI, "'", "''") + "' as a_personel ,'" + Replace(KUL.FIRAD, "'", "''") + "' as a_firma ,'" + Replace(TbTarih1.TextBox1.Text, "'", "''") + "' as a_sectar1 , '" + Replace(TbTarih2.TextBox1.Text, "'", "''") + "' as a_sectar2"
        sql += " FROM  " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += " " + KUL.tper + "uagacmas AS uagacmas ON uretimgc.a_cari_id = uagacmas.a_id INNER JOIN"
        sql += " " + KUL.tper + "uagacdet AS uagacdet ON uagacmas.a_tur = uagacdet.a_tur AND uagacmas.a_id = uagacdet.a_id INNER JOIN"
        sql += " " + KUL.tfrm + "stok AS stok ON uagacdet.a_stok_id = stok.a_id INNER JOIN"
        sql += "     (SELECT     ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid"
        sql += "       FROM   " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += "                            " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                              " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id"
        sql += "       WHERE      (stkhmas.a_tur = 51) AND stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")"
        sql += "       AS Tbl_girisDepo ON uretimgc.a_tur = Tbl_girisDepo.a_tur AND uretimgc.a_id = Tbl_girisDepo.a_uretimid INNER JOIN"
        sql += "     (SELECT     ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid"
        sql += "       FROM      " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += "                              " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                              " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id"
        sql += "       WHERE      (stkhmas.a_tur = 52) AND stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")"
        sql += "       AS tbl_cikisdepo ON uretimgc.a_tur = tbl_cikisdepo.a_tur AND uretimgc.a_id = tbl_cikisdepo.a_uretimid"
        sql += " WHERE  uretimgc.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku()
        sql += " AND (uagacmas.a_isleyis =1)"
        If G_depo.Text <> XL_Tumu Then sql += " AND Tbl_girisDepo.a_id=" + Val(G_depo.SelectedValue).ToString
        If C_depo.Text <> XL_Tumu Then sql += " AND Tbl_cikisDepo.a_id=" + Val(C_depo.SelectedValue).ToString
        If CheckBox1.Checked = True Then If Val(TextBox3.Tag) <> 0 Then sql += Agac_Araligi("uagacmas.a_id")
        If CheckBox2.Checked = True Then If Val(TextBox2.Tag) <> 0 Then sql += " AND uagacmas.a_cari_id = " & Val(TextBox2.Tag)
        If ComboBox3.Text = XL_ONAYLI Then sql += " AND uretimgc.a_onay = 1"
        If ComboBox3.Text = XL_ONAYSIZ Then sql += " AND uretimgc.a_onay = 0"

        tb1 = SQL_TABLO(sql, "TE", 0, 0, 0)
        tb2 = tb1

        If tb1.Rows.Count = 0 Then FARE(Me, 0) : MKUTU("Seçilen Kriterlere Uygun Kayıt Bulunamadı", "T", "Uyarı") : Exit Sub
        For i = 0 To tb1.Rows.Count - 1
            sa1 &= NULN(tb1, i, "a_uretimgcid")
            If i <> tb1.Rows.Count - 1 Then sa1 += ","
        Next
        sql = ""
        ' Because a_brmfiy is both selected and grouped, each unit price gets its own row. Lines A
        ' 3 @ 10 = 30, A 2 @ 10 = 20 and A 1 @ 12 = 12 give A/10 with a_mik 5 and a_tutar 50, and
        ' A/12 with a_mik 1 and a_tutar 12.
        sql = "SELECT     uretimgc.a_tur, uretimgc.a_id AS a_uretimid, Stok.a_adi, Sum(stkhdet.a_mik) as a_mik, uretimgc.a_cari_id, Sum(stkhdet.a_tutar) as a_tutar,stkhdet.a_brmfiy"
        sql += " FROM " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += " " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += " " + KUL.tper + "stkhdet AS stkhdet ON stkhmas.a_gc = stkhdet.a_gc AND stkhmas.a_tur = stkhdet.a_tur AND stkhmas.a_id = stkhdet.a_id INNER JOIN"
        sql += " " + KUL.tfrm + "stok as Stok ON stkhdet.a_stok_id = Stok.a_id "
        sql += " WHERE     (stkhmas.a_tur = 52) "
        sql += " AND (uretimgc.a_id IN(" + sa1 + "))"
        sql += " GROUP BY uretimgc.a_tur, uretimgc.a_id, Stok.a_adi, uretimgc.a_cari_id,stkhdet.a_brmfiy"
        tb3 = SQL_TABLO(sql, "T", 0, 0, 0)

        tb4 = tb3

        FR_Goster1 = New FR_Goster

        FR_Goster1.R_TUR = "DATA3" ' veri tipi
        FR_Goster1.R_DOSYA = "r_uret04_01.frx"
        FR_Goster1.R_VERI = tb1
        FR_Goster1.R_VERI1 = tb2
        FR_Goster1.R_VERI2 = tb3
        FR_Goster1.R_VERI3 = tb4
        FR_Goster1.R_SQL = ""
        FR_Goster1.MdiParent = F_ANA
        FR_Goster1.Show()

        FARE(Me, 0)

    End Sub
    ''' <summary>
    ''' Cost variant for a_isleyis = 2. The master rows pair the record with its type 51 stock lines
    ''' as in SarfiyatKayitlariDetayKarkas, and the cost detail grouped by unit price goes to
    ''' r_uret04_01k.frx.
    ''' </summary>
    Private Sub SarfiyatKayitlariMaliyetKarkas()
        Dim sql As String
        Dim tb1, tb2, tb3, tb4 As New DataTable
        Dim sa1 As String = ""
        Dim sa2 As String = ""
        Dim i As Integer = 0
        'TB1 TB2 DE MASTER KAYIT TB3,TB4 ALT DETAY 
        Dim FR_Goster1 As FR_Goster
        FARE(Me, 1)

        sql = ""
        ' a_uretilen comes from each type 51 line's quantity, so a record with three such lines
        ' gives three master rows.
        sql = "SELECT     uretimgc.a_id as a_uretimgcid, uretimgc.a_islemno, uretimgc.a_belgeno, uretimgc.a_tarih, uretimgc.a_ack, Tbl_girisDepo.a_mik AS a_uretilen, uagacmas.a_sipadi AS a_uretimadi, "
        sql += " uagacmas.a_adet AS a_uretimadet, uagacmas.a_ack AS a_uretimack, uagacmas.a_sipozel1 AS a_uretimozellik1, "
        sql += " uagacmas.a_sipozel2 AS a_uretimozellik2, uagacmas.a_sipozel3 AS a_uretimozellik3, uagacmas.a_sipal AS a_sorumlu, uagacmas.a_isleyis,"
        sql += "  Tbl_girisDepo.c_kod, Tbl_girisDepo.a_cstok,"
        sql += " '" + Replace(KUL.ADI, "'", "''") + "' as a_personel ,'" + Replace(KUL.FIRAD, "'", "''") + "' as a_firma ,'" + Replace(TbTarih1.TextBox1.Text, "'", "''") + "' as a_sectar1 , '" + Replace(TbTarih2.TextBox1.Text, "'", "''") + "' as a_sectar2"
        sql += " FROM  " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += " " + KUL.tper + "uagacmas AS uagacmas ON uretimgc.a_cari_id = uagacmas.a_id INNER JOIN"
        sql += "     (SELECT     ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid, stkhmas.a_mik, stok.a_kod AS c_kod, stok.a_adi AS a_cstok"
        sql += "       FROM   " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += "                            " + KUL.tper + "stkhdet AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                              " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id  INNER JOIN"
        sql += "                              " + KUL.tfrm + "stok AS stok ON stkhmas.a_stok_id = stok.a_id"
        sql += "       WHERE      (stkhmas.a_tur = 51) AND stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")"
        sql += "       AS Tbl_girisDepo ON uretimgc.a_tur = Tbl_girisDepo.a_tur AND uretimgc.a_id = Tbl_girisDepo.a_uretimid INNER JOIN"
        sql += "     (SELECT     ambar.a_adi, ambar.a_id, uretimgc.a_tur, uretimgc.a_id AS a_uretimid"
        sql += "       FROM      " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += "                              " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += "                              " + KUL.tfrm + "ambar AS ambar ON stkhmas.a_ambar_id = ambar.a_id"
        sql += "       WHERE      (stkhmas.a_tur = 52) AND stkhmas.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + ")"
        sql += "       AS tbl_cikisdepo ON uretimgc.a_tur = tbl_cikisdepo.a_tur AND uretimgc.a_id = tbl_cikisdepo.a_uretimid"
        sql += " WHERE  uretimgc.a_tarih BETWEEN " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku()
        sql += " AND (uagacmas.a_isleyis =2)"
        If G_depo.Text <> XL_Tumu Then sql += " AND Tbl_girisDepo.a_id=" + Val(G_depo.SelectedValue).ToString
        If C_depo.Text <> XL_Tumu Then sql += " AND Tbl_cikisDepo.a_id=" + Val(C_depo.SelectedValue).ToString
        If CheckBox1.Checked = True Then If Val(TextBox3.Tag) <> 0 Then sql += Agac_Araligi("uagacmas.a_id")
        If CheckBox2.Checked = True Then If Val(TextBox2.Tag) <> 0 Then sql += " AND uagacmas.a_cari_id = " & Val(TextBox2.Tag)
        If ComboBox3.Text = XL_ONAYLI Then sql += " AND uretimgc.a_onay = 1"
        If ComboBox3.Text = XL_ONAYSIZ Then sql += " AND uretimgc.a_onay = 0"

        tb1 = SQL_TABLO(sql, "TE", 0, 0, 0)
        tb2 = tb1

        If tb1.Rows.Count = 0 Then FARE(Me, 0) : MKUTU("Seçilen Kriterlere Uygun Kayıt Bulunamadı", "T", "Uyarı") : Exit Sub
        For i = 0 To tb1.Rows.Count - 1
            sa1 &= NULN(tb1, i, "a_uretimgcid")
            If i <> tb1.Rows.Count - 1 Then sa1 += ","
        Next
        sql = ""
        ' Same grouping as the Ters cost variant: one row per record, stock name and unit price,
        ' with summed quantity and amount.
        sql = "SELECT     uretimgc.a_tur, uretimgc.a_id AS a_uretimid, Stok.a_adi, Sum(stkhdet.a_mik) as a_mik, uretimgc.a_cari_id, Sum(stkhdet.a_tutar) as a_tutar,stkhdet.a_brmfiy"
        sql += " FROM " + KUL.tper + "uretimgc AS uretimgc INNER JOIN"
        sql += " " + KUL.tper + "stkhmas AS stkhmas ON uretimgc.a_kasa_id = stkhmas.a_id INNER JOIN"
        sql += " " + KUL.tper + "stkhdet AS stkhdet ON stkhmas.a_gc = stkhdet.a_gc AND stkhmas.a_tur = stkhdet.a_tur AND stkhmas.a_id = stkhdet.a_id INNER JOIN"
        sql += " " + KUL.tfrm + "stok as Stok ON stkhdet.a_stok_id = Stok.a_id "
        sql += " WHERE     (stkhmas.a_tur = 52) "
        sql += " AND (uretimgc.a_id IN(" + sa1 + "))"
        sql += " GROUP BY uretimgc.a_tur, uretimgc.a_id, Stok.a_adi, uretimgc.a_cari_id,stkhdet.a_brmfiy"
        tb3 = SQL_TABLO(sql, "T", 0, 0, 0)
        tb4 = tb3

        FR_Goster1 = New FR_Goster

        FR_Goster1.R_TUR = "DATA3" ' veri tipi
        FR_Goster1.R_DOSYA = "r_uret04_01k.frx"
        FR_Goster1.R_VERI = tb1
        FR_Goster1.R_VERI1 = tb2
        FR_Goster1.R_VERI2 = tb3
        FR_Goster1.R_VERI3 = tb4
        FR_Goster1.R_SQL = ""
        FR_Goster1.MdiParent = F_ANA
        FR_Goster1.Show()

        FARE(Me, 0)

    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged

    End Sub
End Class
