' Builds a three-window report over stkhdet rows and turns the gaps it finds into X_Siparis
' records. SimpleButton7 fills XDT1 with one summed row per cari, using the stok-side filters.
' SimpleButton1 fills XDT2 with one summed row per stok, using the cari-side filters.
' SimpleButton2 fills XDT3 with summed cari-stok pairs from a third date window, limited to the
' cari and stok ids the first two queries would return. SimpleButton3 crosses XDT1 with XDT2 and
' keeps the pairs missing from XDT3, and SimpleButton8 groups the selected XGrid4 rows by cari
' code and submits one X_Siparis per code, so the handlers depend on running in that order.
Imports eyaz
Imports eyaz.eyazdll4
Imports eyaz.XCari

Public Class Rapor_Cari_Stok
    ''' <summary>
    ''' Last result of SimpleButton7, one row per cari with a summed Miktar. SimpleButton3 reads it
    ''' as the outer loop, so it is stale if filters change without rerunning SimpleButton7.
    ''' </summary>
    Public XDT1 As New DataTable
    ''' <summary>
    ''' Last result of SimpleButton1, one row per stok with author, publisher and group columns.
    ''' SimpleButton3 reads it as the inner loop and copies its stok-side fields into each output
    ''' row.
    ''' </summary>
    Public XDT2 As New DataTable
    ''' <summary>
    ''' Last result of SimpleButton2, one row per cari-stok pair. SimpleButton3 uses it only as a
    ''' lookup of pairs that already have movement.
    ''' </summary>
    Public XDT3 As New DataTable
    ''' <summary>
    ''' Receives the same DDD table that SimpleButton3 binds to XGrid4, so it reflects the last
    ''' comparison run.
    ''' </summary>
    Public ZDT4 As New DataTable

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Disposing the form closes it, and the XDT tables held in its fields are discarded with
        ' it.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Fills every picker and lookup list and defines the four grid layouts before any query runs.
    ''' The query handlers read these controls directly, so their lists and default values must
    ''' exist before the first button click.
    ''' </summary>
    Private Sub Rapor_Cari_Stok_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim CMD As String = ""

        Dim ZDT_CbMs1 As New DataTable
        Dim ZDT_CbMs2 As New DataTable
        Dim ZDT_CbMs3 As New DataTable
        Dim ZDT_CbMs4 As New DataTable
        Dim ZDT_CbMs5 As New DataTable
        Dim ZDT_CbMs6 As New DataTable
        Dim ZDT_CbMs7 As New DataTable
        Dim ZDT_CbMs8 As New DataTable
        Dim XDT9 As New DataTable

        CMD = ""

        ' CbMs7 and CbMs8 are filled from the same stok_oznitelik query. The ids chosen in them
        ' later become the a_nit_id list of the attribute subquery in SimpleButton7 and
        ' SimpleButton1 respectively.
        CMD = "Select a_id, a_adi"
        CMD = CMD & " From " & KUL.tfrm & "stok_oznitelik"
        CMD = CMD & " Order By a_adi"
        ZDT_CbMs7 = SQL_TABLO(CMD, "T", False, False, False)
        CbMs7.Ekle_Data(ZDT_CbMs7, "a_id", "a_adi", False)
        '------------------------------------------------------------

        CMD = ""

        CMD = "Select a_id, a_adi"
        CMD = CMD & " From " & KUL.tfrm & "stok_oznitelik"
        CMD = CMD & " Order By a_adi"
        ZDT_CbMs8 = SQL_TABLO(CMD, "T", False, False, False)
        CbMs8.Ekle_Data(ZDT_CbMs8, "a_id", "a_adi", False)

        '--------------------------------------------------------------

        Dim DrGrid1 As New Font("Arial", 8, FontStyle.Bold)

        ' The data-property names given here (a_id, Ckod, CAdi, Miktar) must match the column
        ' aliases selected in SimpleButton7, or the bound grid will not show those values.
        ' Renaming an alias in one place requires renaming it in the other.
        XGrid1.X_Kolon_Ekle("T", 0, "Ch.Id", "a_id", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid1)
        XGrid1.X_Kolon_Ekle("T", 1, "Ch.Kodu", "Ckod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid1)
        XGrid1.X_Kolon_Ekle("T", 2, "Ch.Adı", "CAdi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid1)
        XGrid1.X_Kolon_Ekle("T", 3, "Miktar", "Miktar", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid1)
        ' X_Tasarim_Yukle is called only after all columns of the grid have been added, and the
        ' same order is repeated for the other three grids.
        XGrid1.X_Tasarim_Yukle()

        Dim DrGrid2 As New Font("Arial", 8, FontStyle.Bold)
        ' Column data names match the SimpleButton1 select list, including the Yazar_Adi and
        ' Yayinci_Adi aliases produced by its left joins.
        XGrid2.X_Kolon_Ekle("T", 0, "St.Id", "a_id", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid2)
        XGrid2.X_Kolon_Ekle("T", 1, "St.Kodu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid2)
        XGrid2.X_Kolon_Ekle("T", 2, "St.Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid2)
        XGrid2.X_Kolon_Ekle("T", 3, "Miktar", "Miktar", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid2)

        XGrid2.X_Kolon_Ekle("T", 4, "Yazar Adı", "Yazar_Adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid2)
        XGrid2.X_Kolon_Ekle("T", 5, "Yayıncı Adı", "Yayinci_Adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid2)

        XGrid2.X_Kolon_Ekle("T", 6, "Stok Grup1", "a_grup1", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid2)
        XGrid2.X_Kolon_Ekle("T", 7, "Stok Grup2", "a_grup2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid2)
        XGrid2.X_Kolon_Ekle("T", 8, "Stok Grup3", "a_grup3", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid2)
        XGrid2.X_Kolon_Ekle("T", 9, "Stok Grup4", "a_grup4", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid2)
        XGrid2.X_Kolon_Ekle("T", 10, "Stok Grup5", "a_grup5", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid2)
        XGrid2.X_Kolon_Ekle("T", 11, "Stok Grup6", "a_grup6", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid2)
        XGrid2.X_Tasarim_Yukle()

        Dim DrGrid3 As New Font("Arial", 8, FontStyle.Bold)

        ' Matches the SimpleButton2 select list. The quantity column binds to the alias a_mik,
        ' which that query gives to SUM(HAR.a_mik).
        XGrid3.X_Kolon_Ekle("T", 0, "Ch.Id", "a_cari_id", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid3)
        XGrid3.X_Kolon_Ekle("T", 1, "St.Id", "a_stok_id", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid3)
        XGrid3.X_Kolon_Ekle("T", 2, "Ch.Kodu", "CKod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid3)
        XGrid3.X_Kolon_Ekle("T", 3, "Ch.Adı", "CAdi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid3)
        XGrid3.X_Kolon_Ekle("T", 4, "St.Kodu", "SKod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid3)
        XGrid3.X_Kolon_Ekle("T", 5, "St.Adı", "SAdi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid3)
        XGrid3.X_Kolon_Ekle("T", 6, "Miktar", "a_mik", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid3)
        XGrid3.X_Kolon_Ekle("T", 7, "Yazar", "Yaz_Adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid3)
        XGrid3.X_Kolon_Ekle("T", 8, "Yayın Evi", "Yay_Adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid3)

        XGrid3.X_Kolon_Ekle("T", 9, "Stok Grup1", "a_grup1", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid3)
        XGrid3.X_Kolon_Ekle("T", 10, "Stok Grup2", "a_grup2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid3)
        XGrid3.X_Kolon_Ekle("T", 11, "Stok Grup3", "a_grup3", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid3)
        XGrid3.X_Kolon_Ekle("T", 12, "Stok Grup4", "a_grup4", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid3)
        XGrid3.X_Kolon_Ekle("T", 13, "Stok Grup5", "a_grup5", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid3)
        XGrid3.X_Kolon_Ekle("T", 14, "Stok Grup6", "a_grup6", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid3)

        XGrid3.X_Tasarim_Yukle()

        Dim DrGrid4 As New Font("Arial", 8, FontStyle.Bold)

        ' XGrid4 is bound to the DDD table built in SimpleButton3, so its columns use DDD's names
        ' (Grup1 to Grup6) rather than the a_grup names used by the query grids. SimpleButton8
        ' reads CKod and SKod from it by these names.
        XGrid4.X_Kolon_Ekle("T", 0, "Ch.Id", "a_cari_id", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid4)
        XGrid4.X_Kolon_Ekle("T", 1, "St.Id", "a_stok_id", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid4)
        XGrid4.X_Kolon_Ekle("T", 2, "Ch.Kodu", "CKod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid4)
        XGrid4.X_Kolon_Ekle("T", 3, "Ch.Adı", "CAdi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid4)
        XGrid4.X_Kolon_Ekle("T", 4, "St.Kodu", "SKod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid4)
        XGrid4.X_Kolon_Ekle("T", 5, "St.Adı", "SAdi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid4)
        XGrid4.X_Kolon_Ekle("T", 6, "Yazar", "Yaz_Adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid4)
        XGrid4.X_Kolon_Ekle("T", 7, "Yayın Evi", "Yay_Adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid4)

        XGrid4.X_Kolon_Ekle("T", 8, "Stok Grup1", "Grup1", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid3)
        XGrid4.X_Kolon_Ekle("T", 9, "Stok Grup2", "Grup2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid3)
        XGrid4.X_Kolon_Ekle("T", 10, "Stok Grup3", "Grup3", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid3)
        XGrid4.X_Kolon_Ekle("T", 11, "Stok Grup4", "Grup4", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid3)
        XGrid4.X_Kolon_Ekle("T", 12, "Stok Grup5", "Grup5", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid3)
        XGrid4.X_Kolon_Ekle("T", 13, "Stok Grup6", "Grup6", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DrGrid3)

        XGrid4.X_Tasarim_Yukle()


        ' Both group pickers start with Birlikte set to False. The two CheckBox handlers change
        ' this later and call Calistir again.
        SGruplar1.Calis = True
        SGruplar1.Birlikte = False
        SGruplar1.Calistir()

        SGruplar2.Calis = True
        SGruplar2.Birlikte = False
        SGruplar2.Calistir()

        ' All date pairs start with the same TTAR.TARIH value at both ends. Each BETWEEN range
        ' therefore covers only that single value until the user edits it.
        TbTarih2.TextBox1.Text = TTAR.TARIH
        TbTarih1.TextBox1.Text = TTAR.TARIH

        TbTarih4.TextBox1.Text = TTAR.TARIH
        TbTarih3.TextBox1.Text = TTAR.TARIH

        TbTarih6.TextBox1.Text = TTAR.TARIH
        TbTarih5.TextBox1.Text = TTAR.TARIH

        TbTarih7.TextBox1.Text = TTAR.TARIH

        ' Titles come from Sozlukde_Bul in the current L_LISAN. T_ENT_GIT links HL_LISTE6 to
        ' HL_LISTE5, then to HL_LISTE4, then to TbTarih2, which are the controls used by the
        ' stok-side filter set of SimpleButton7.
        HL_LISTE6.T_BASLIK.Text = Sozlukde_Bul("Stok Kodu", L_LISAN)
        HL_LISTE6.T_BASLIK.Tag = "STOK_Y"
        HL_LISTE6.T_ENT_GIT = HL_LISTE5

        HL_LISTE5.T_BASLIK.Text = Sozlukde_Bul("Yazar Kodu", L_LISAN)
        HL_LISTE5.T_BASLIK.Tag = "YAZAR_Y"
        HL_LISTE5.T_ENT_GIT = HL_LISTE4


        HL_LISTE4.T_BASLIK.Text = Sozlukde_Bul("Yayın Evi", L_LISAN)
        HL_LISTE4.T_BASLIK.Tag = "YAYIN_EVI_Y"
        HL_LISTE4.T_ENT_GIT = Me.TbTarih2

        '--------------------------------------------------------------------------------------------

        HL_LISTE1.T_BASLIK.Text = Sozlukde_Bul("Cari Kodu", L_LISAN)
        ' Second chain, from HL_LISTE1 to HL_LISTE2, then HL_LISTE3, then TbTarih4, feeding the
        ' cari-side filter set of SimpleButton1.
        HL_LISTE1.T_BASLIK.Tag = "CARI_Y"
        HL_LISTE1.T_ENT_GIT = HL_LISTE2

        HL_LISTE2.T_BASLIK.Text = Sozlukde_Bul("Yazar Kodu", L_LISAN)
        HL_LISTE2.T_BASLIK.Tag = "YAZAR_Y"
        HL_LISTE2.T_ENT_GIT = HL_LISTE3

        HL_LISTE3.T_BASLIK.Text = Sozlukde_Bul("Yayın Evi", L_LISAN)
        HL_LISTE3.T_BASLIK.Tag = "YAYIN_EVI_Y"
        HL_LISTE3.T_ENT_GIT = Me.TbTarih4


        ' The same ambar list is queried three times, once each for CbMs4, CbMs3 and CbMs5. Each
        ' picker gets its own DataTable, so selections in one do not affect the others.
        CMD = "SELECT  AMB.a_id,  AMB.a_adi"
        CMD = CMD & " FROM "
        CMD = CMD & " " & KUL.tfrm & "ambar AS AMB"
        ZDT_CbMs4 = SQL_TABLO_2005(B_SQL, CMD, "T", True, True, True, True)
        CbMs4.Ekle_Data(ZDT_CbMs4, "a_id", "a_adi", True)

        CMD = "SELECT  AMB.a_id,  AMB.a_adi"
        CMD = CMD & " FROM "
        CMD = CMD & " " & KUL.tfrm & "ambar AS AMB"
        ZDT_CbMs3 = SQL_TABLO_2005(B_SQL, CMD, "T", True, True, True, True)
        CbMs3.Ekle_Data(ZDT_CbMs3, "a_id", "a_adi", True)

        CMD = "SELECT  AMB.a_id,  AMB.a_adi"
        CMD = CMD & " FROM "
        CMD = CMD & " " & KUL.tfrm & "ambar AS AMB"
        ZDT_CbMs5 = SQL_TABLO_2005(B_SQL, CMD, "T", True, True, True, True)
        CbMs5.Ekle_Data(ZDT_CbMs5, "a_id", "a_adi", True)

        ' ComboBox1 is a separate ambar list, and its value becomes Depo_Id on every record
        ' SimpleButton8 creates.
        CMD = "SELECT  a_id, a_adi"
        CMD = CMD & " FROM "
        CMD = CMD & " " & KUL.tfrm & "ambar"
        XDT9 = SQL_TABLO_2005(B_SQL, CMD, "T", True, True, True, True)

        ' ValueMember and DisplayMember are set before DataSource, so the binding uses a_id and
        ' a_adi as soon as rows are attached.
        ComboBox1.ValueMember = "a_id"
        ComboBox1.DisplayMember = "a_adi"
        ComboBox1.DataSource = XDT9

        ' Any exception from selecting KUL.ID_DEPO is discarded, and the combo keeps whatever item
        ' the binding selected by default.
        Try
            ComboBox1.SelectedValue = KUL.ID_DEPO
        Catch ex As Exception

        End Try

        '----------------------------------------------------------------------------------------------

        CMD = "Select a_id, a_adi"
        ' CbMs1 and CbMs6 offer the maxid rows whose a_tur is SCFAT or SCIRS. Their selected ids
        ' are placed in the shd.a_tur and HAR.a_tur IN lists. The table prefix here is KUL.tper,
        ' the same prefix used for stkhdet.
        CMD = CMD & " From " & KUL.tper & "maxid"
        CMD = CMD & " Where  a_tur IN('SCFAT','SCIRS')"
        CMD = CMD & " Order By a_adi"
        ZDT_CbMs1 = SQL_TABLO(CMD, "T", False, False, False)
        CbMs1.Ekle_Data(ZDT_CbMs1, "a_id", "a_adi", True)

        '------------------------------------------------------------

        CMD = "Select a_id, a_adi"
        CMD = CMD & " From " & KUL.tper & "maxid"
        ' CbMs2 offers a wider set of four a_tur values and feeds the type restriction of
        ' SimpleButton1 and of the second subquery in SimpleButton2.
        CMD = CMD & " Where  a_tur IN('SCFAT','SGFAT','SGIRS','SCIRS')"
        CMD = CMD & " Order By a_adi"
        ZDT_CbMs2 = SQL_TABLO(CMD, "T", False, False, False)
        CbMs2.Ekle_Data(ZDT_CbMs2, "a_id", "a_adi", True)


        '------------------------------------------------------------

        CMD = "Select a_id, a_adi"
        CMD = CMD & " From " & KUL.tper & "maxid"
        CMD = CMD & " Where  a_tur IN('SCFAT','SCIRS')"
        CMD = CMD & " Order By a_adi"
        ZDT_CbMs6 = SQL_TABLO(CMD, "T", False, False, False)
        CbMs6.Ekle_Data(ZDT_CbMs6, "a_id", "a_adi", True)


    End Sub

    ''' <summary>
    ''' CheckBox1 controls SGruplar2 and CheckBox2 controls SGruplar1, so the pairing is crossed.
    ''' Calistir is run again after each change so that the picker uses the new Birlikte value.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        SGruplar2.Birlikte = CheckBox1.Checked
        SGruplar2.Calistir()
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        SGruplar1.Birlikte = CheckBox2.Checked
        SGruplar1.Calistir()
    End Sub

    ''' <summary>
    ''' Opens STOK_GRUP5 with an empty KOD and copies the KOD it holds after closing into TextBox2.
    ''' A non-empty TextBox2 becomes the a_grup5 filter of SimpleButton7 and of the first subquery
    ''' in SimpleButton2.
    ''' </summary>
    Private Sub SimpleButton6_Click(sender As Object, e As EventArgs) Handles SimpleButton6.Click
        Dim STK_GRUP5 As New STOK_GRUP5
        STK_GRUP5.KOD = ""
        STK_GRUP5.ShowDialog()
        ' KOD is read after ShowDialog returns and before Dispose. Swapping these two steps would
        ' read from a disposed form.
        TextBox2.Text = STK_GRUP5.KOD
        STK_GRUP5.Dispose()
        TextBox2.Focus()
    End Sub

    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        ' Same pattern with STOK_GRUP6 and HangiForm set to "StokGrup6". The result goes to
        ' TextBox1, which is the a_grup6 filter paired with TextBox2.
        Dim STK_GRUP6 As New STOK_GRUP6
        STK_GRUP6.HangiForm = "StokGrup6"
        STK_GRUP6.KOD = ""
        STK_GRUP6.ShowDialog()
        TextBox1.Text = STK_GRUP6.KOD
        STK_GRUP6.Dispose()
        TextBox1.Focus()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Fills TextBox8, the a_grup5 filter used by SimpleButton1 and by the second subquery in
        ' SimpleButton2.
        Dim STK_GRUP5 As New STOK_GRUP5
        STK_GRUP5.KOD = ""
        STK_GRUP5.ShowDialog()
        TextBox8.Text = STK_GRUP5.KOD
        STK_GRUP5.Dispose()
        TextBox8.Focus()
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        ' Fills TextBox9, the a_grup6 filter paired with TextBox8.
        Dim STK_GRUP6 As New STOK_GRUP6
        STK_GRUP6.HangiForm = "StokGrup6"
        STK_GRUP6.KOD = ""
        STK_GRUP6.ShowDialog()
        TextBox9.Text = STK_GRUP6.KOD
        STK_GRUP6.Dispose()
        TextBox9.Focus()
    End Sub

    ''' <summary>
    ''' Sums shd.a_mik per cari over TbTarih2 to TbTarih1, restricted by the stok-side filters. The
    ''' result replaces XDT1 and is bound to XGrid1. SimpleButton2 repeats this WHERE clause as a
    ''' subquery, so any filter added here must be added there too.
    ''' </summary>
    Private Sub SimpleButton7_Click(sender As Object, e As EventArgs) Handles SimpleButton7.Click

        Dim CMD As String = ""
        Dim CMDNIT As String = ""

        ' CMDNIT holds the selected CbMs7 ids as a fragment for an IN list. An empty string skips
        ' the attribute filter entirely.
        CMDNIT = CbMs7.X_Secilenler("ID")

        ' Paired with FARE(Me, 0) at the end of the handler, with the query run in between.
        FARE(Me, 1)


        CMD = "SELECT Cari.a_id, Cari.a_kod AS Ckod, Cari.a_adi AS CAdi, SUM(shd.a_mik) AS Miktar"
        CMD = CMD & " FROM "
        CMD = CMD & " " & KUL.tper & "stkhdet AS shd INNER JOIN"
        CMD = CMD & " " & KUL.tfrm & "stok AS Stok ON shd.a_stok_id = Stok.a_id INNER JOIN"
        CMD = CMD & " " & KUL.tfrm & "cari AS Cari ON shd.a_cari_id = Cari.a_id"
        CMD = CMD & " WHERE   "
        ' The TarihUk values are embedded as quoted literals, and BETWEEN includes both ends of
        ' the range.
        CMD = CMD & " (shd.a_tarih BETWEEN '" & TbTarih2.TarihUk & "' AND '" & TbTarih1.TarihUk & "') "

        ' Val returns 0 for an empty or non-numeric T_TId, so a blank lookup adds no filter. For
        ' example, Val("") = 0 skips the condition, while Val("12") = 12 adds Stok.a_id = 12.
        If Val(HL_LISTE6.T_TId) <> 0 Then
            CMD = CMD & " AND (Stok.a_id = " & Val(HL_LISTE6.T_TId) & ") "
        End If

        If Val(HL_LISTE5.T_TId) <> 0 Then
            CMD = CMD & " AND (Stok.a_yazar = " & Val(HL_LISTE5.T_TId) & ") "
        End If

        If Val(HL_LISTE4.T_TId) <> 0 Then
            CMD = CMD & " AND (Stok.a_yayinevi = " & Val(HL_LISTE4.T_TId) & ") "
        End If


        ' The test uses the numeric SelectedValue of G1, but the condition compares the displayed
        ' G1.Text with Stok.a_grup1.
        If Val(SGruplar2.G1.SelectedValue) <> 0 Then
            CMD = CMD & " AND (Stok.a_grup1 = N'" & Replace(SGruplar2.G1.Text, "'", "''") & "') "
        End If

        ' The lower group levels are tested through the numeric text of G2_1, G3_1 and G4_1. The
        ' value compared with the a_grup columns is the text of G2, G3 and G4.
        If Val(SGruplar2.G2_1.Text) <> 0 Then
            CMD = CMD & " AND (Stok.a_grup2 = N'" & Replace(SGruplar2.G2.Text, "'", "''") & "') "
        End If

        If Val(SGruplar2.G3_1.Text) <> 0 Then
            CMD = CMD & " AND (Stok.a_grup3 = N'" & Replace(SGruplar2.G3.Text, "'", "''") & "') "
        End If

        If Val(SGruplar2.G4_1.Text) <> 0 Then
            CMD = CMD & " AND (Stok.a_grup4 = N'" & Replace(SGruplar2.G4.Text, "'", "''") & "') "
        End If

        ' Single quotes are doubled before embedding. For example, O'Neil becomes N'O''Neil', and
        ' the N prefix makes the literal Unicode.
        If TextBox2.Text <> "" Then
            CMD = CMD & " AND (Stok.a_grup5 = N'" & Replace(TextBox2.Text, "'", "''") & "') "
        End If

        If TextBox1.Text <> "" Then
            CMD = CMD & " AND (Stok.a_grup6 = N'" & Replace(TextBox1.Text, "'", "''") & "') "
        End If

        If CMDNIT <> "" Then
            ' Keeps stok rows that carry any of the selected attribute ids. With ids 3 and 5
            ' selected, a stok row qualifies if it has either one, and GROUP BY a_stok_id lists
            ' each stok once.
            CMD = CMD & " AND Stok.a_id IN(Select a_stok_id FROM " & KUL.tfrm & "stok_oznitelikveri WHERE  (a_nit_id IN (" & CMDNIT & ")) GROUP BY a_stok_id) "
        End If

        ' The type and ambar restrictions are always appended, using the ids selected in CbMs1 and
        ' CbMs4.
        CMD = CMD & " AND (shd.a_tur IN (" & CbMs1.X_Secilenler("ID") & ")) "
        CMD = CMD & " AND (shd.a_ambar_id IN (" & CbMs4.X_Secilenler("ID") & "))"

        ' Grouping by the cari columns alone adds up every matching stok line of a cari into one
        ' Miktar value.
        CMD = CMD & " GROUP BY Cari.a_id, Cari.a_kod, Cari.a_adi"

        ' Replaces the XDT1 field, so SimpleButton3 always sees the most recent run.
        XDT1 = SQL_TABLO(CMD, "T", False, False, False)
        XGrid1.DataSource = XDT1

        FARE(Me, 0)

    End Sub

    ''' <summary>
    ''' The mirror of SimpleButton7. It sums shd.a_mik per stok over TbTarih4 to TbTarih3, filtered
    ''' by cari, author, publisher, SGruplar1, CbMs8 attributes, TextBox8 and TextBox9, CbMs2 types
    ''' and CbMs3 ambar. The result replaces XDT2.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click

        Dim CMD As String = ""
        Dim CMDNIT As String = ""

        CMDNIT = CbMs8.X_Secilenler("ID")


        FARE(Me, 1)
        CMD = ""
        ' The Yazar and Yayinci joins are left outer, so stok rows with no match are still
        ' counted, with null names.
        CMD = "SELECT Stok.a_id, Stok.a_kod, Stok.a_adi, SUM(shd.a_mik) AS Miktar, Yazar.a_adi As Yazar_Adi, Yayinci.a_adi As Yayinci_Adi,"
        CMD = CMD & " Stok.a_grup1, Stok.a_grup2, Stok.a_grup3, Stok.a_grup4, Stok.a_grup5, Stok.a_grup6"
        CMD = CMD & " FROM "
        CMD = CMD & " " & KUL.tper & "stkhdet AS shd"
        CMD = CMD & " INNER JOIN " & KUL.tfrm & "stok AS Stok ON shd.a_stok_id = Stok.a_id "
        CMD = CMD & " INNER JOIN " & KUL.tfrm & "cari AS Cari ON shd.a_cari_id = Cari.a_id "
        CMD = CMD & " LEFT OUTER JOIN " & KUL.tfrm & "yazar AS Yazar ON Stok.a_yazar = Yazar.a_id"
        CMD = CMD & " LEFT OUTER JOIN " & KUL.tfrm & "yayinevi AS Yayinci ON Stok.a_yayinevi = Yayinci.a_id "
        CMD = CMD & " WHERE "
        CMD = CMD & " (shd.a_tarih BETWEEN '" & TbTarih4.TarihUk & "' AND '" & TbTarih3.TarihUk & "') "


        ' In this set the first lookup filters on the cari id, while in SimpleButton7 it filters
        ' on the stok id.
        If Val(HL_LISTE1.T_TId) <> 0 Then
            CMD = CMD & " AND (Cari.a_id = " & Val(HL_LISTE1.T_TId) & ") "
        End If

        If Val(HL_LISTE2.T_TId) <> 0 Then
            CMD = CMD & " AND (Stok.a_yazar = " & Val(HL_LISTE2.T_TId) & ") "
        End If

        If Val(HL_LISTE3.T_TId) <> 0 Then
            CMD = CMD & " AND (Stok.a_yayinevi = " & Val(HL_LISTE3.T_TId) & ") "
        End If

        If Val(SGruplar1.G1.SelectedValue) <> 0 Then
            CMD = CMD & " AND (Stok.a_grup1 = N'" & Replace(SGruplar1.G1.Text, "'", "''") & "') "
        End If

        If Val(SGruplar1.G2_1.Text) <> 0 Then
            CMD = CMD & " AND (Stok.a_grup2 = N'" & Replace(SGruplar1.G2.Text, "'", "''") & "') "
        End If

        If Val(SGruplar1.G3_1.Text) <> 0 Then
            CMD = CMD & " AND (Stok.a_grup3 = N'" & Replace(SGruplar1.G3.Text, "'", "''") & "') "
        End If

        If Val(SGruplar1.G4_1.Text) <> 0 Then
            CMD = CMD & " AND (Stok.a_grup4 = N'" & Replace(SGruplar1.G4.Text, "'", "''") & "') "
        End If

        If CMDNIT <> "" Then
            CMD = CMD & " AND Stok.a_id IN(Select a_stok_id FROM " & KUL.tfrm & "stok_oznitelikveri WHERE  (a_nit_id IN (" & CMDNIT & ")) GROUP BY a_stok_id) "
        End If


        If TextBox8.Text <> "" Then
            CMD = CMD & " AND (Stok.a_grup5 = N'" & Replace(TextBox8.Text, "'", "''") & "') "
        End If

        If TextBox9.Text <> "" Then
            CMD = CMD & " AND (Stok.a_grup6 = N'" & Replace(TextBox9.Text, "'", "''") & "') "
        End If

        ' Types come from CbMs2 and ambar from CbMs3, not from the pickers used by SimpleButton7.
        CMD = CMD & " AND (shd.a_tur IN (" & CbMs2.X_Secilenler("ID") & ")) "
        CMD = CMD & " AND (shd.a_ambar_id IN (" & CbMs3.X_Secilenler("ID") & "))"

        ' Every non-aggregated column in the select, including the joined names, is listed here. A
        ' column added to the select must also be added here for the query to run.
        CMD = CMD & " GROUP BY Stok.a_id, Stok.a_kod, Stok.a_adi, Yazar.a_adi , Yayinci.a_adi,"
        CMD = CMD & " Stok.a_grup1, Stok.a_grup2, Stok.a_grup3, Stok.a_grup4, Stok.a_grup5, Stok.a_grup6"

        ' Replaces XDT2, which SimpleButton3 uses for both the stok ids and the descriptive stok
        ' columns of its output.
        XDT2 = SQL_TABLO(CMD, "T", False, False, False)
        XGrid2.DataSource = XDT2

        FARE(Me, 0)

    End Sub

    ''' <summary>
    ''' Sums HAR.a_mik per cari-stok pair over the third window, TbTarih6 to TbTarih5, with CbMs6
    ''' types and CbMs5 ambar. It keeps only pairs whose cari passes the SimpleButton7 filters and
    ''' whose stok passes the SimpleButton1 filters, each re-evaluated in SQL from the current
    ''' control values.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click

        Dim CMD As String = ""

        FARE(Me, 1)
        CMD = "SELECT HAR.a_cari_id, HAR.a_stok_id, CAR.a_kod AS CKod, CAR.a_adi AS CAdi, STK.a_kod AS SKod, STK.a_adi AS SAdi, YAZ.a_adi AS Yaz_Adi, YAY.a_adi AS Yay_Adi,"
        CMD = CMD & " SUM(HAR.a_mik) as a_mik, STK.a_grup1, STK.a_grup2, STK.a_grup3, STK.a_grup4, STK.a_grup5, STK.a_grup6"
        CMD = CMD & " FROM "
        CMD = CMD & " " & KUL.tper & "stkhdet AS HAR INNER JOIN"
        CMD = CMD & " " & KUL.tfrm & "cari AS CAR ON HAR.a_cari_id = CAR.a_id INNER JOIN"
        CMD = CMD & " " & KUL.tfrm & "stok AS STK ON HAR.a_stok_id = STK.a_id LEFT OUTER JOIN"
        CMD = CMD & " " & KUL.tfrm & "yayinevi AS YAY ON STK.a_yayinevi = YAY.a_id LEFT OUTER JOIN"
        CMD = CMD & " " & KUL.tfrm & "yazar AS YAZ ON STK.a_yazar = YAZ.a_id"
        CMD = CMD & " WHERE (HAR.a_tarih BETWEEN '" & TbTarih6.TarihUk & "' and '" & TbTarih5.TarihUk & "') "
        CMD = CMD & " AND (HAR.a_tur IN (" & CbMs6.X_Secilenler("ID") & ")) "
        CMD = CMD & " AND (HAR.a_ambar_id IN (" & CbMs5.X_Secilenler("ID") & "))"

        ' The first subquery restates the SimpleButton7 conditions and returns cari ids. The outer
        ' HAR row is kept only if its cari is among them.
        CMD = CMD & "  AND (CAR.a_id IN ("
        CMD = CMD & " SELECT Cari.a_id"
        CMD = CMD & " FROM "
        CMD = CMD & " " & KUL.tper & "stkhdet AS shd INNER JOIN"
        CMD = CMD & " " & KUL.tfrm & "stok AS Stok ON shd.a_stok_id = Stok.a_id INNER JOIN"
        CMD = CMD & " " & KUL.tfrm & "cari AS Cari ON shd.a_cari_id = Cari.a_id"
        CMD = CMD & " WHERE   "
        CMD = CMD & " (shd.a_tarih BETWEEN '" & TbTarih2.TarihUk & "' AND '" & TbTarih1.TarihUk & "') "

        If Val(HL_LISTE6.T_TId) <> 0 Then
            CMD = CMD & " AND (Stok.a_id = " & Val(HL_LISTE6.T_TId) & ") "
        End If

        If Val(HL_LISTE5.T_TId) <> 0 Then
            CMD = CMD & " AND (Stok.a_yazar = " & Val(HL_LISTE5.T_TId) & ") "
        End If

        If Val(HL_LISTE4.T_TId) <> 0 Then
            CMD = CMD & " AND (Stok.a_yayinevi = " & Val(HL_LISTE4.T_TId) & ") "
        End If


        If Val(SGruplar2.G1.SelectedValue) <> 0 Then
            CMD = CMD & " AND (Stok.a_grup1 = N'" & Replace(SGruplar2.G1.Text, "'", "''") & "') "
        End If

        If Val(SGruplar2.G2_1.Text) <> 0 Then
            CMD = CMD & " AND (Stok.a_grup2 = N'" & Replace(SGruplar2.G2.Text, "'", "''") & "') "
        End If

        If Val(SGruplar2.G3_1.Text) <> 0 Then
            CMD = CMD & " AND (Stok.a_grup3 = N'" & Replace(SGruplar2.G3.Text, "'", "''") & "') "
        End If

        If Val(SGruplar2.G4_1.Text) <> 0 Then
            CMD = CMD & " AND (Stok.a_grup4 = N'" & Replace(SGruplar2.G4.Text, "'", "''") & "') "
        End If

        If TextBox2.Text <> "" Then
            CMD = CMD & " AND (Stok.a_grup5 = N'" & Replace(TextBox2.Text, "'", "''") & "') "
        End If
        If TextBox1.Text <> "" Then
            CMD = CMD & " AND (Stok.a_grup6 = N'" & Replace(TextBox1.Text, "'", "''") & "') "
        End If

        CMD = CMD & " AND (shd.a_tur IN (" & CbMs1.X_Secilenler("ID") & ")) "
        CMD = CMD & " AND (shd.a_ambar_id IN (" & CbMs4.X_Secilenler("ID") & "))"




        ' GROUP BY Cari.a_id makes the subquery return each cari id once. The next line closes
        ' both the IN list and the surrounding condition.
        CMD = CMD & " GROUP BY Cari.a_id"

        CMD = CMD & " )) "

        ' The second subquery restates the SimpleButton1 conditions and returns stok ids, so a
        ' pair must satisfy both subqueries to appear.
        CMD = CMD & "  AND (STK.a_id IN ("
        CMD = CMD & " SELECT Stok.a_id"
        CMD = CMD & " FROM "
        CMD = CMD & " " & KUL.tper & "stkhdet AS shd"
        CMD = CMD & " INNER JOIN " & KUL.tfrm & "stok AS Stok ON shd.a_stok_id = Stok.a_id "
        CMD = CMD & " INNER JOIN " & KUL.tfrm & "cari AS Cari ON shd.a_cari_id = Cari.a_id "
        CMD = CMD & " LEFT OUTER JOIN " & KUL.tfrm & "yazar AS Yazar ON Stok.a_yazar = Yazar.a_id"
        CMD = CMD & " LEFT OUTER JOIN " & KUL.tfrm & "yayinevi AS Yayinci ON Stok.a_yayinevi = Yayinci.a_id "
        CMD = CMD & " WHERE "
        CMD = CMD & " (shd.a_tarih BETWEEN '" & TbTarih4.TarihUk & "' AND '" & TbTarih3.TarihUk & "') "


        If Val(HL_LISTE1.T_TId) <> 0 Then
            CMD = CMD & " AND (Cari.a_id = " & Val(HL_LISTE1.T_TId) & ") "
        End If

        If Val(HL_LISTE2.T_TId) <> 0 Then
            CMD = CMD & " AND (Stok.a_yazar = " & Val(HL_LISTE2.T_TId) & ") "
        End If

        If Val(HL_LISTE3.T_TId) <> 0 Then
            CMD = CMD & " AND (Stok.a_yayinevi = " & Val(HL_LISTE3.T_TId) & ") "
        End If


        If Val(SGruplar1.G1.SelectedValue) <> 0 Then
            CMD = CMD & " AND (Stok.a_grup1 = N'" & Replace(SGruplar1.G1.Text, "'", "''") & "') "
        End If

        If Val(SGruplar1.G2_1.SelectedValue) <> 0 Then
            CMD = CMD & " AND (Stok.a_grup2 = N'" & Replace(SGruplar1.G2.Text, "'", "''") & "') "
        End If

        If Val(SGruplar1.G3_1.SelectedValue) <> 0 Then
            CMD = CMD & " AND (Stok.a_grup3 = N'" & Replace(SGruplar1.G3.Text, "'", "''") & "') "
        End If

        If Val(SGruplar1.G4_1.SelectedValue) <> 0 Then
            CMD = CMD & " AND (Stok.a_grup4 = N'" & Replace(SGruplar1.G4.Text, "'", "''") & "') "
        End If

        If TextBox8.Text <> "" Then
            CMD = CMD & " AND (Stok.a_grup5 = N'" & Replace(TextBox8.Text, "'", "''") & "') "
        End If

        If TextBox9.Text <> "" Then
            CMD = CMD & " AND (Stok.a_grup6 = N'" & Replace(TextBox9.Text, "'", "''") & "') "
        End If

        CMD = CMD & " AND (shd.a_tur IN (" & CbMs2.X_Secilenler("ID") & ")) "
        CMD = CMD & " AND (shd.a_ambar_id IN (" & CbMs3.X_Secilenler("ID") & "))"

        ' Returns each stok id once. The following "))" closes this IN list and its condition
        ' before the outer GROUP BY.
        CMD = CMD & " GROUP BY Stok.a_id"

        CMD = CMD & "  ))"

        ' Groups by both ids and all descriptive columns, so each cari-stok pair gives one row
        ' with its summed a_mik.
        CMD = CMD & " GROUP BY HAR.a_cari_id, HAR.a_stok_id, CAR.a_kod, CAR.a_adi, STK.a_kod, STK.a_adi, YAZ.a_adi, YAY.a_adi,"
        CMD = CMD & " STK.a_grup1, STK.a_grup2, STK.a_grup3, STK.a_grup4, STK.a_grup5, STK.a_grup6"

        ' XDT3 is used by SimpleButton3 only as a set of existing pairs, matched on the CKod and
        ' SKod aliases.
        XDT3 = SQL_TABLO(CMD, "T", False, False, False)
        XGrid3.DataSource = XDT3

        FARE(Me, 0)

    End Sub

    ''' <summary>
    ''' Lists every cari-stok combination from XDT1 and XDT2 that has no row in XDT3. For example, 2
    ''' rows in XDT1 and 3 in XDT2 give 6 pairs; if XDT3 contains 2 of them, DDD receives 4 rows.
    ''' The three query buttons must have filled XDT1, XDT2 and XDT3 before this runs.
    ''' </summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Dim DDD As New DataTable

        Dim CMDZZ As String = ""
        Dim i As Int64 = 0
        Dim j As Int64 = 0
        Dim z As Int64 = 0

        ' The DDD schema matches the XGrid4 column definitions in the load handler. The Grup names
        ' stay aligned because the values are copied from XDT2's a_grup1 to a_grup6.
        DDD.Columns.Add("a_cari_id", GetType(Integer))
        DDD.Columns.Add("a_stok_id", GetType(Integer))
        DDD.Columns.Add("CKod", GetType(String))
        DDD.Columns.Add("CAdi", GetType(String))
        DDD.Columns.Add("SKod", GetType(String))
        DDD.Columns.Add("SAdi", GetType(String))

        DDD.Columns.Add("Yaz_Adi", GetType(String))
        DDD.Columns.Add("Yay_Adi", GetType(String))

        DDD.Columns.Add("Grup1", GetType(String))
        DDD.Columns.Add("Grup2", GetType(String))
        DDD.Columns.Add("Grup3", GetType(String))
        DDD.Columns.Add("Grup4", GetType(String))
        DDD.Columns.Add("Grup5", GetType(String))
        DDD.Columns.Add("Grup6", GetType(String))


        Dim UserDr As DataRow
        FARE(Me, 1)

        ' The nested loop performs one DataTable.Select for each pair, so the work grows with
        ' rows(XDT1) × rows(XDT2).
        For i = 0 To XDT1.Rows.Count - 1
            For j = 0 To XDT2.Rows.Count - 1
                ' Pairs are matched by code, not by id. Quotes are doubled so that a code
                ' containing an apostrophe still forms a valid filter expression.
                Dim drs() As DataRow = XDT3.Select("CKod = '" & Replace(NULA(XDT1, i, "Ckod"), "'", "''") & "' AND  SKod = '" & Replace(NULA(XDT2, j, "a_kod"), "'", "''") & "'")

                ' Only a missing pair produces an output row. A pair already present in XDT3 is
                ' skipped.
                If drs.Length = 0 Then

                    UserDr = DDD.NewRow
                    ' The cari id comes from XDT1's a_id and the stok id from XDT2's a_id, the two
                    ' id columns those queries return.
                    UserDr("a_cari_id") = NULN(XDT1, i, "a_id")
                    UserDr("a_stok_id") = NULN(XDT2, j, "a_id")
                    UserDr("CKod") = NULA(XDT1, i, "CKod")
                    UserDr("CAdi") = NULA(XDT1, i, "CAdi")
                    UserDr("SKod") = NULA(XDT2, j, "a_kod")
                    UserDr("SAdi") = NULA(XDT2, j, "a_adi")

                    ' All stok-side descriptive fields come from the XDT2 row. XDT1 supplies only
                    ' the cari code, name and id.
                    UserDr("Yaz_Adi") = NULA(XDT2, j, "Yazar_Adi")
                    UserDr("Yay_Adi") = NULA(XDT2, j, "Yayinci_Adi")

                    UserDr("Grup1") = NULA(XDT2, j, "a_grup1")
                    UserDr("Grup2") = NULA(XDT2, j, "a_grup2")
                    UserDr("Grup3") = NULA(XDT2, j, "a_grup3")
                    UserDr("Grup4") = NULA(XDT2, j, "a_grup4")
                    UserDr("Grup5") = NULA(XDT2, j, "a_grup5")
                    UserDr("Grup6") = NULA(XDT2, j, "a_grup6")

                    DDD.Rows.Add(UserDr)

                Else

                End If
            Next
        Next


        ' The new table replaces the grid's data each run. ZDT4 keeps a reference to the same
        ' table.
        XGrid4.DataSource = DDD
        ZDT4 = DDD
        FARE(Me, 0)

    End Sub

    ''' <summary>
    ''' Turns the selected XGrid4 rows into X_Siparis records, one per distinct CKod. For example,
    ''' selected rows (C1,S1), (C1,S2) and (C2,S1) produce a record for C1 with two lines and a
    ''' record for C2 with one line, each line with quantity 1.
    ''' </summary>
    Private Sub SimpleButton8_Click(sender As Object, e As EventArgs) Handles SimpleButton8.Click

        Dim i As Int64 = 0
        Dim j As Int64 = 0
        Dim z As Int64 = 0

        Dim DRAR As New DataTable
        Dim UserDr As DataRow

        Dim X As Int64 = 0
        Dim Y As Int64 = 0

        Dim SBıLGı As New STOK_BILGI
        Dim CARDB As New CARI_KARTLAR
        Dim SATIR As String = ""

        Dim DDD4 As New DataTable
        Dim DDDRAR As New DataTable

        Dim ZZSAY As Int64 = 0

        ' DRAR serves only as a list of distinct cari codes taken from the selection.
        DRAR.Columns.Add("a_kod", GetType(String))

        FARE(Me, 1)

        For i = 0 To XGrid4.RowCount - 1
            If XGrid4.Rows(i).Selected = True Then
                ' A code is added the first time it is seen among the selected rows, so each cari
                ' gets a single record.
                If DRAR.Select("a_kod = '" & Replace(XGrid4.X_NULA(i, "CKod"), "'", "''") & "'").Length = 0 Then
                    UserDr = DRAR.NewRow
                    UserDr("a_kod") = XGrid4.X_NULA(i, "CKod")
                    DRAR.Rows.Add(UserDr)
                End If
            End If
        Next


        ' For each distinct code, the cari is loaded, a header is built, and a second pass over
        ' the grid collects that code's lines.
        For z = 0 To DRAR.Rows.Count - 1

            ' The header's Cari_Id is taken from CARDB.ID after this lookup by code.
            CARDB.Kayit_Bul_KOD(NULA(DRAR, z, "a_kod"))

            Dim XSIP As New X_Siparis
            ' A new X_Siparis and a zeroed ZZSAY are created for each code, so lines never carry
            ' over from the previous code.
            ZZSAY = 0

            ' The header fields are fixed values, except Cari_Id, Depo_Id and the dates.
            XSIP.Siparis_Baslik.Mas_Tur = 33
            XSIP.Siparis_Baslik.Aciklamasi = "Oto Sipariş"
            XSIP.Siparis_Baslik.Ambalaj_Sekli = ""
            XSIP.Siparis_Baslik.Belge_Nosu = ""
            XSIP.Siparis_Baslik.Bloke = 0
            XSIP.Siparis_Baslik.Cari_Id = CARDB.ID
            XSIP.Siparis_Baslik.Cariye_Yansit = "H"
            XSIP.Siparis_Baslik.Cikis_Depo_Id = 0
            ' Val turns the selected ambar id into a number. When nothing is selected, this yields
            ' 0.
            XSIP.Siparis_Baslik.Depo_Id = Val(ComboBox1.SelectedValue)
            XSIP.Siparis_Baslik.Doviz_Id = 0
            XSIP.Siparis_Baslik.Doviz_Kuru = 1
            XSIP.Siparis_Baslik.Fiyat_Liste_Id = 0
            XSIP.Siparis_Baslik.Gelen_Siparis = 0
            XSIP.Siparis_Baslik.Genel_Iskonto_Yuzde = 0
            XSIP.Siparis_Baslik.Islem_Nosu = ""
            XSIP.Siparis_Baslik.Islem_Yer_Id = 0
            XSIP.Siparis_Baslik.Islem_Yer_Tur = 0
            XSIP.Siparis_Baslik.Islem_Yeri = "SİPARİS"
            ' Kayit_Tarihi comes from the TbTarih7 text, while Teslim_Tarihi and Vade_Tarihi use
            ' TTAR.TARIH.
            XSIP.Siparis_Baslik.Kayit_Tarihi = TbTarih7.TextBox1.Text
            XSIP.Siparis_Baslik.Kdv_Tevkifat_Oran = 0
            XSIP.Siparis_Baslik.Nakliye_Sekli = ""
            XSIP.Siparis_Baslik.Odeme_Sekli = ""
            XSIP.Siparis_Baslik.Sevkiyat_Sekli = ""
            XSIP.Siparis_Baslik.Siparis_Alis_Turu = 0
            XSIP.Siparis_Baslik.Stoga_Yansit = "H"
            XSIP.Siparis_Baslik.Sube_Id = 0
            XSIP.Siparis_Baslik.Teslim_Tarihi = TTAR.TARIH
            XSIP.Siparis_Baslik.Vade_Tarihi = TTAR.TARIH
            XSIP.Siparis_Baslik.Web_Onay = 0

            ' The grid is scanned again, and only rows that are both selected and belong to the
            ' current code become lines.
            For j = 0 To XGrid4.RowCount - 1
                If XGrid4.Rows(j).Selected = True And XGrid4.X_NULA(j, "CKod") = NULA(DRAR, z, "a_kod") Then
                    Dim XSIPDET As New X_Siparis.Veri_SipDet
                    ' A fresh STOK_BILGI is created for each row, so SKART never keeps values from
                    ' a previous row.
                    SBıLGı = New STOK_BILGI
                    ' A row whose SKod is not found by BUL is skipped without a message and is not
                    ' counted in ZZSAY.
                    If SBıLGı.BUL(XGrid4.X_NULA(j, "SKod")) = True Then

                        XSIPDET.Aciklama = ""
                        XSIPDET.Asorti_Id = 0
                        XSIPDET.Asorti_Miktar = 0
                        XSIPDET.Atama_Tarihi = TbTarih7.TextBox1.Text
                        XSIPDET.Barkod = ""
                        XSIPDET.Bloke = 0
                        XSIPDET.Depo_Id = Val(ComboBox1.SelectedValue)
                        XSIPDET.Doviz_Id = 0
                        XSIPDET.Doviz_Kuru = 1
                        XSIPDET.Durum = ""
                        XSIPDET.Genel_Iskonto_Orani = 0
                        XSIPDET.Indirim = 0
                        XSIPDET.Iskonto_Orani = 0
                        ' Price, unit and VAT rate come from the stok card, and the quantity is
                        ' fixed at 1.
                        XSIPDET.Islem_Birim_Fiyati = SBıLGı.SKART.S06_sfiyat
                        XSIPDET.Islem_Birim_Miktari = 1
                        XSIPDET.Islem_Birimi = SBıLGı.SKART.S03_birim
                        XSIPDET.Kdv_Orani = SBıLGı.SKART.S08_sakdvor
                        XSIPDET.Ozellik_Diger = ""
                        XSIPDET.Ozellik_Ebat = ""
                        XSIPDET.Ozellik_Kagit = ""
                        XSIPDET.Ozellik_Keski = ""
                        XSIPDET.Ozellik_Musellit = ""
                        XSIPDET.Ozellik_Renk = ""
                        XSIPDET.Ozellik_Selefon = ""
                        XSIPDET.Ozellik_Yapistirma = ""
                        XSIPDET.Personel_Id = 0
                        XSIPDET.Recete_Id = 0
                        XSIPDET.Referans_Sira = 0
                        XSIPDET.Siparis_Tarihi = TbTarih7.TextBox1.Text
                        XSIPDET.Stok_Id = SBıLGı.SKART.S00_id
                        XSIPDET.Telefon = ""
                        XSIP.Siparis_Satir_Ekle(XSIPDET)
                        ' ZZSAY counts the lines actually added, which decides whether
                        ' Siparis_Ekle is called for this code.
                        ZZSAY += 1
                    End If

                End If
            Next

            ' No order is sent while no line has been added yet for this customer.
            If ZZSAY > 0 Then
                ' Siparis_Ekle is called once per code that has lines, and a return value of 0 is
                ' treated as failure.
                Dim SRET As Int64 = XSIP.Siparis_Ekle
                If SRET = 0 Then
                    ' On failure, the message shows Hata_text, the cursor call is reversed, and
                    ' the handler exits. Codes not yet processed are left untouched, and earlier
                    ' successful Siparis_Ekle calls are not undone.
                    MKUTU("Hata : " & XSIP.Hata_text, "T", "Uyarı")
                    FARE(Me, 0)
                    Exit Sub
                End If
            End If

        Next

        ' Reached only when every code with lines was submitted without a 0 result, including the
        ' case where no rows were selected.
        MKUTU("İşlem Tamamlandı.", "T", "Bilgi")
        FARE(Me, 0)

    End Sub
End Class
