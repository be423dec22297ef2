' Builds a sales analysis of customers and products on one form. B_ARA_Click finds customers with
' sales lines of type 10 or 11 under date, depot, branch and stock filters and shows them and
' their products. It also hands CREATE VIEW statements for Okurlar, Urunler and Faturalar to
' RAPOR_YARAT. Button4_Click sums, for each Okurlar customer, the quantities bought under a second
' set of filters and stores the result as the view Okurlaralan, and Button5_Click lists the
' Okurlar customers with no row there. So the three buttons depend on each other in that order,
' and each enables the next one when it ends; Button3_Click copies the chosen list's phone numbers
' into tbl_smsgon.
Imports eyaz.eyazdll4.KUL
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.YARDIMCI
Imports eyaz.eyazdll4.Carpanlar
Imports eyaz.eyazdll4.SQL_TANIMLANTILAR
Imports System.Drawing
Public Class rapor_cariislem
    ''' <summary>
    ''' B_ARA_Click replaces this with the result of the customer query, and Button1_Click hands it
    ''' to a report. Until a search runs, it is the empty table created here.
    ''' </summary>
    Public DT_OKURLAR As New DataTable  'Cari işlem gören okurlar
    ''' <summary>
    ''' B_ARA_Click replaces this with the result of the product query (a count of lines per stock),
    ''' and Button2_Click hands it to a report. Until then it is empty.
    ''' </summary>
    Public DT_URUNLER As New DataTable  'Cari işlem gören okurların aldığı ürünler
    ''' <summary>
    ''' Defines the columns of all six grids, fills the two depot pickers, and labels and chains the
    ''' code lookups. It then sets the default date ranges and group selectors and fills ComboBox1.
    ''' Lisan_Yukle is called last, after every caption and item has been set.
    ''' </summary>
    Private Sub rapor_cariislem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' One bold 8-point Arial font object is passed to every column of all six grids.
        Dim FontGrid As New Font("Arial", 8I, FontStyle.Bold)
        DG1.X_Kolon_Ekle("T", 0, "Cari_Id", "Cari_Id", 0, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FontGrid)
        ' From here on, DG1's field names (a_kod, a_adi, a_fgsm, a_htur, a_hgrp, a_barkod) are the
        ' same strings the customer query in B_ARA_Click selects from the cari table.
        DG1.X_Kolon_Ekle("T", 1, "Cari Kodu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG1.X_Kolon_Ekle("T", 2, "Cari Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG1.X_Kolon_Ekle("T", 3, "Cep Telefonu", "a_fgsm", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG1.X_Kolon_Ekle("T", 4, "Hesap Türü.", "a_htur", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG1.X_Kolon_Ekle("T", 5, "Hesap Grubu", "a_hgrp", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG1.X_Kolon_Ekle("T", 6, "Barkodu", "a_barkod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        '-----------------------------------------------------------------------------------------------------------------------------
        DG1.X_Tasarim_Yukle()
        '--------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        DG2.X_Kolon_Ekle("T", 0, "Stok Kodu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG2.X_Kolon_Ekle("T", 1, "Stok Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        ' DG2 and DG3 declare the same fields: adet, Yayinci and Tutar, which are the aliases both
        ' product queries in B_ARA_Click produce. In DG2, adet is a count of stkhdet lines. In DG3
        ' it is a sum of a_mik.
        DG2.X_Kolon_Ekle("T", 2, "Satış Miktarı", "adet", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG2.X_Kolon_Ekle("T", 3, "Yayın Evi", "Yayinci", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG2.X_Kolon_Ekle("T", 4, "Tutar TL", "Tutar", 150, 200, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        '-----------------------------------------------------------------------------------------------------------------------------
        DG2.X_Tasarim_Yukle()
        '--------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        DG3.X_Kolon_Ekle("T", 0, "Stok Kodu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG3.X_Kolon_Ekle("T", 1, "Stok Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG3.X_Kolon_Ekle("T", 2, "Satış Miktarı", "adet", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG3.X_Kolon_Ekle("T", 3, "Yayın Evi", "Yayinci", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG3.X_Kolon_Ekle("T", 4, "Tutar TL", "Tutar", 150, 200, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        '-----------------------------------------------------------------------------------------------------------------------------
        DG3.X_Tasarim_Yukle()


        ' DG4 is filled by Button4_Click from the Okurlaralan view. Its last field, toplam, is
        ' that query's alias for SUM(DET.a_mik).
        DG4.X_Kolon_Ekle("T", 0, "Cari Kodu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG4.X_Kolon_Ekle("T", 1, "Cari Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG4.X_Kolon_Ekle("T", 2, "Cep Telefonu", "a_fgsm", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG4.X_Kolon_Ekle("T", 3, "Hesap Türü.", "a_htur", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG4.X_Kolon_Ekle("T", 4, "Hesap Grubu", "a_hgrp", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG4.X_Kolon_Ekle("T", 5, "Barkodu", "a_barkod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG4.X_Kolon_Ekle("T", 6, "Miktar Toplamı", "toplam", 150, 200, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        '-----------------------------------------------------------------------------------------------------------------------------
        DG4.X_Tasarim_Yukle()
        '--------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        DG5.X_Kolon_Ekle("T", 0, "Cari Id", "a_cari_id", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        ' DG5 is filled by Button5_Click. The a_cari_id field declared just above matches the
        ' first column that query selects from Okurlar.
        DG5.X_Kolon_Ekle("T", 1, "Cari Kodu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG5.X_Kolon_Ekle("T", 2, "Cari Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG5.X_Kolon_Ekle("T", 3, "Cep Telefonu", "a_fgsm", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG5.X_Kolon_Ekle("T", 4, "Hesap Türü.", "a_htur", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG5.X_Kolon_Ekle("T", 5, "Hesap Grubu", "a_hgrp", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG5.X_Kolon_Ekle("T", 6, "Barkodu", "a_barkod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        '-----------------------------------------------------------------------------------------------------------------------------
        DG5.X_Tasarim_Yukle()

        ' These field names match the aliases (Yazar_Kodu, Yazar_Adi, Yayinci_Kodu, Yayinci_Adi)
        ' in the stock query that B_ARA_Click runs when CheckBox1 is checked.
        DG6.X_Kolon_Ekle("T", 0, "Stok Id", "a_id", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG6.X_Kolon_Ekle("T", 1, "Stok Kodu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG6.X_Kolon_Ekle("T", 2, "Stok Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG6.X_Kolon_Ekle("T", 3, "Yazar Kodu", "Yazar_Kodu", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG6.X_Kolon_Ekle("T", 4, "Yazar Adı", "Yazar_Adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG6.X_Kolon_Ekle("T", 5, "Yayıncı Kodu", "Yayinci_Kodu", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        DG6.X_Kolon_Ekle("T", 6, "Yayıncı Adı", "Yayinci_Adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontGrid)
        '-----------------------------------------------------------------------------------------------------------------------------
        DG6.X_Tasarim_Yukle()
        '--------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        Dim SORGU As String = ""
        ' The same ambar query is run twice, into two separate tables. This gives each depot
        ' picker its own DataTable object instead of both sharing one.
        Dim DT_ambar As New DataTable
        Dim DT_ambar2 As New DataTable
        SORGU = "SELECT a_id, a_adi"
        SORGU &= " FROM "
        SORGU &= " " & tfrm & "ambar"
        DT_ambar = eyaz.eyazdll4.SQL_TABLO_2005(eyaz.eyazdll4.B_SQL, SORGU, "T", True, True, True, True)
        DT_ambar2 = eyaz.eyazdll4.SQL_TABLO_2005(eyaz.eyazdll4.B_SQL, SORGU, "T", True, True, True, True)
        ' CbM_Depo1 supplies the depot filter for B_ARA_Click and CbM_Depo2 the one for
        ' Button4_Click. Both are read through X_Secilenler("ID"), whose text is placed inside an
        ' SQL IN list.
        CbM_Depo1.Ekle_Data(DT_ambar, "a_id", "a_adi", True)
        CbM_Depo2.Ekle_Data(DT_ambar2, "a_id", "a_adi", True)
        ''-----------------------------------------------------------------------------------------------------------------------------
        'HEDEF MUSTERI
        HL_LISTE2.T_BASLIK.Text = eyaz.eyazdll4.Sozlukde_Bul("Stok Kodu", L_LISAN)
        ' The T_ENT_GIT assignments chain the first filter set as HL_LISTE2, HL_LISTE3, HL_LISTE4,
        ' then SGruplar1. The searches later read each lookup's selection from T_Kod.Tag as a
        ' number.
        HL_LISTE2.T_BASLIK.Tag = "STOK_Y"
        HL_LISTE2.T_ENT_GIT = HL_LISTE3

        HL_LISTE3.T_BASLIK.Text = eyaz.eyazdll4.Sozlukde_Bul("Yazar Kodu", L_LISAN)
        HL_LISTE3.T_BASLIK.Tag = "YAZAR_Y"
        HL_LISTE3.T_ENT_GIT = HL_LISTE4

        HL_LISTE4.T_BASLIK.Text = eyaz.eyazdll4.Sozlukde_Bul("Yayıncı Kodu", L_LISAN)
        HL_LISTE4.T_BASLIK.Tag = "YAYIN_EVI_Y"
        HL_LISTE4.T_ENT_GIT = SGruplar1

        'ALANLAR LISTESI 
        HL_LISTE6.T_BASLIK.Text = eyaz.eyazdll4.Sozlukde_Bul("Stok Kodu", L_LISAN)
        ' HL_LISTE6 to HL_LISTE8 feed Button4_Click's stock id, a_yazar and a_yayinevi filters.
        ' They are kept separate from HL_LISTE2 to HL_LISTE4, which B_ARA_Click reads. This chain
        ' ends at CbM_Depo2.
        HL_LISTE6.T_BASLIK.Tag = "STOK_Y"
        HL_LISTE6.T_ENT_GIT = HL_LISTE7

        HL_LISTE7.T_BASLIK.Text = eyaz.eyazdll4.Sozlukde_Bul("Yazar Kodu", L_LISAN)
        HL_LISTE7.T_BASLIK.Tag = "YAZAR_Y"
        HL_LISTE7.T_ENT_GIT = HL_LISTE8

        HL_LISTE8.T_BASLIK.Text = eyaz.eyazdll4.Sozlukde_Bul("Yayıncı Kodu", L_LISAN)
        HL_LISTE8.T_BASLIK.Tag = "YAYIN_EVI_Y"
        HL_LISTE8.T_ENT_GIT = CbM_Depo2


        ' Once filled, CbM_Sube's ID selection decides the cari.a_subeid condition in B_ARA_Click.
        CbM_Sube_Doldur(CbM_Sube, Val(KOD), True, CB_IS_SUBE, True)

        ' The main sales range defaults to the first through the last day of the year that
        ' TTAR.SENE derives from TTAR.TARIH. The values are written as day.month.year text.
        TbTarih1.TextBox1.Text = "01.01." & TTAR.SENE(TTAR.TARIH)
        TbTarih2.TextBox1.Text = "31.12." & TTAR.SENE(TTAR.TARIH)
        '
        TbTarih3.TextBox1.Text = TTAR.TARIH
        ' TbTarih3/4 and TbTarih7/8 bound stock creation dates, and both ends start at TTAR.TARIH.
        ' TbTarih5/6 bound Button4_Click's sales range and get the same full-year default as
        ' TbTarih1/2.
        TbTarih4.TextBox1.Text = TTAR.TARIH
        TbTarih5.TextBox1.Text = "01.01." & TTAR.SENE(TTAR.TARIH)
        TbTarih6.TextBox1.Text = "31.12." & TTAR.SENE(TTAR.TARIH)
        TbTarih7.TextBox1.Text = TTAR.TARIH
        TbTarih8.TextBox1.Text = TTAR.TARIH

        ' Both group selectors start with Birlikte False. CheckBox2 and CheckBox3 later change it
        ' and call Calistir again. The searches compare each selector's G1 to G4 text with XL_Tumu
        ' to decide whether to filter on that group.
        SGruplar1.Calis = True
        SGruplar1.Birlikte = False
        SGruplar1.Calistir()

        SGruplar2.Calis = True
        SGruplar2.Birlikte = False
        SGruplar2.Calistir()

        ' The panel is made visible only when PRM_Faliyet equals the dictionary result for "Kitap
        ' Kırtasiye"; nothing here hides it otherwise.
        If PRM_Faliyet = eyaz.eyazdll4.Sozlukde_Bul("Kitap Kırtasiye", L_LISAN) Then PNL_YazarYayin.Visible = True
        ' The item order matters: Button3_Click maps SelectedIndex 0, 1 and 2 to DG1, DG4 and DG5.
        ' Reordering or inserting items changes which grid's rows are written to tbl_smsgon.
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("1-Hedef Müşteri Kitlesi")
        ComboBox1.Items.Add("2-Alanlar Listesi")
        ComboBox1.Items.Add("3-Alnayanlar Listesi")
        ComboBox1.SelectedIndex = 0

        Me.Location = New Point(0, 0)
        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me)
    End Sub
    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        ' Dispose closes the form. Views built by the searches are left in place.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Runs up to five queries in a fixed order: the optional DG6 stock list, customers (DG1 plus
    ''' the Okurlar view), their products (DG2 plus the Urunler view), document keys (the Faturalar
    ''' view), and product totals over those documents (DG3). The Urunler query reads dbo.Okurlar
    ''' and the DG3 query reads Faturalar, so each view statement is handed to RY.OLUSTUR before the
    ''' query that joins it.
    ''' </summary>
    Private Sub B_ARA_Click(sender As Object, e As EventArgs) Handles B_ARA.Click
        Dim dt As New DataTable
        Dim DT2 As New DataTable

        Dim SORGU As String = ""
        Dim L As Integer = 0
        Dim TOPLAM_TUTAR As Double = 0
        Dim TOPLAM_ADET As Double = 0
        '
        If CheckBox1.Checked = True Then
            ' LEFT OUTER JOINs keep stocks that have no publisher or author row, with NULL in
            ' those columns. When CheckBox1 is unchecked, DG6 is not touched and keeps whatever it
            ' showed last.
            SORGU = ""
            SORGU = "SELECT  Stok.a_id, Stok.a_kod, Stok.a_adi, yazar.a_kod AS Yazar_Kodu, yazar.a_adi AS Yazar_Adi, yayinevi.a_kod AS Yayinci_Kodu, yayinevi.a_adi AS Yayinci_Adi"
            SORGU = SORGU & " FROM "
            SORGU = SORGU & " " & tfrm & "stok AS Stok LEFT OUTER JOIN"
            SORGU = SORGU & " " & tfrm & "yayinevi AS yayinevi ON Stok.a_yayinevi = yayinevi.a_id LEFT OUTER JOIN"
            SORGU = SORGU & " " & tfrm & "yazar AS yazar ON Stok.a_yazar = yazar.a_id"
            SORGU = SORGU & " WHERE (Stok.a_cdate BETWEEN '" & TbTarih3.TarihUk & "' and '" & TbTarih4.TarihUk & "')"
            DT2 = eyaz.eyazdll4.SQL_TABLO(SORGU, "TABLO", True, True, True)
            DG6.DataSource = DT2
        End If
        SORGU = ""
        ' Grouping on every selected column returns one row per customer. A customer with five
        ' matching lines across three books still appears once. stkhdet names take the tper
        ' prefix, while stok and cari take tfrm.
        SORGU = "SELECT  " & tper & "stkhdet.a_cari_id, " & tfrm & "cari.a_kod, " & tfrm & "cari.a_adi, " & tfrm & "cari.a_fgsm, " & tfrm & "cari.a_htur, " & tfrm & "cari.a_hgrp, " & tfrm & "cari.a_barkod"
        SORGU = SORGU & " FROM " & tper & "stkhdet INNER JOIN"
        SORGU = SORGU & " " & tfrm & "stok ON " & tper & "stkhdet.a_stok_id = " & tfrm & "stok.a_id INNER JOIN"
        SORGU = SORGU & " " & tfrm & "cari ON " & tper & "stkhdet.a_cari_id = " & tfrm & "cari.a_id"
        ' Customer ids 0 and 1 are excluded, and only line types 10 and 11 count. BETWEEN includes
        ' both boundary dates.
        SORGU = SORGU & " WHERE   (" & tper & "stkhdet.a_cari_id <> 0) "
        SORGU = SORGU & " AND (" & tper & "stkhdet.a_cari_id <> 1) "
        SORGU = SORGU & " AND (" & tper & "stkhdet.a_tur = 10 OR " & tper & "stkhdet.a_tur = 11)"
        SORGU = SORGU & " AND (" & tper & "stkhdet.a_tarih Between N'" & TbTarih1.TarihUk & "' and N'" & TbTarih2.TarihUk & "') "
        ' With branches selected, customers in those branches and customers with NULL a_subeid
        ' pass; a selection of "3,5" gives a_subeid IN(3,5) OR a_subeid IS NULL. With nothing
        ' selected, only customers with NULL a_subeid pass, not every customer.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            SORGU = SORGU & " AND (" & tfrm & "cari.a_subeid IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & tfrm & "cari.a_subeid IS NULL )"
        Else
            SORGU = SORGU & " AND (" & tfrm & "cari.a_subeid IS NULL)"
        End If

        ' An empty selection adds no condition, so every depot counts. Otherwise the ID text must
        ' be a comma-separated list that is valid inside IN().
        If CbM_Depo1.X_Secilenler("ID") <> "" Then SORGU = SORGU & " AND (" & tper & "stkhdet.a_ambar_id IN( " & CbM_Depo1.X_Secilenler("ID") & ")) "

        ' Val turns the tag into a number. An empty or non-numeric tag gives 0 and skips the
        ' filter, so id 0 can never be filtered on. A tag of "12" adds a_yazar = 12.
        If Val(HL_LISTE3.T_Kod.Tag) <> 0 Then SORGU = SORGU & " AND (" & tfrm & "stok.a_yazar = " & Val(HL_LISTE3.T_Kod.Tag) & ")"
        If Val(HL_LISTE4.T_Kod.Tag) <> 0 Then SORGU = SORGU & " AND (" & tfrm & "stok.a_yayinevi = " & Val(HL_LISTE4.T_Kod.Tag) & ")"
        If Val(HL_LISTE2.T_Kod.Tag) <> 0 Then SORGU = SORGU & " AND (" & tfrm & "stok.a_id = " & Val(HL_LISTE2.T_Kod.Tag) & ")"
        ' A group filter is added only when the selector text differs from XL_Tumu. Single quotes
        ' are doubled, so a value O'K becomes N'O''K' inside the SQL literal.
        If SGruplar1.G1.Text <> eyaz.eyazdll4.XL_Tumu Then SORGU = SORGU & " AND (" & tfrm & "stok.a_grup1 = N'" & Replace(SGruplar1.G1.Text, "'", "''") & "')"
        If SGruplar1.G2.Text <> eyaz.eyazdll4.XL_Tumu Then SORGU = SORGU & " AND (" & tfrm & "stok.a_grup2 = N'" & Replace(SGruplar1.G2.Text, "'", "''") & "')"
        If SGruplar1.G3.Text <> eyaz.eyazdll4.XL_Tumu Then SORGU = SORGU & " AND (" & tfrm & "stok.a_grup3 = N'" & Replace(SGruplar1.G3.Text, "'", "''") & "')"
        If SGruplar1.G4.Text <> eyaz.eyazdll4.XL_Tumu Then SORGU = SORGU & " AND (" & tfrm & "stok.a_grup4 = N'" & Replace(SGruplar1.G4.Text, "'", "''") & "')"
        ' TextBox8 and TextBox9 have no "all" value. Empty text simply means there is no a_grup5
        ' or a_grup6 condition.
        If TextBox8.Text <> "" Then SORGU = SORGU & " AND (" & tfrm & "stok.a_grup5 = N'" & Replace(TextBox8.Text, "'", "''") & "')"
        If TextBox9.Text <> "" Then SORGU = SORGU & " AND (" & tfrm & "stok.a_grup6 = N'" & Replace(TextBox9.Text, "'", "''") & "')"
        '-----------------------------------------------------------------
        If CheckBox1.Checked = True Then
            ' This subquery uses the same creation-date range as the DG6 list. Only lines whose
            ' stock was created between TbTarih3 and TbTarih4 count.
            SORGU = SORGU & " AND (" & tfrm & "stok.a_id IN ("
            SORGU = SORGU & " SELECT a_id"
            SORGU = SORGU & " FROM " & tfrm & "stok "
            SORGU = SORGU & " WHERE (a_cdate BETWEEN '" & TbTarih3.TarihUk & "' and '" & TbTarih4.TarihUk & "')"
            SORGU = SORGU & " ))"
        End If
        '-----------------------------------------------------------------

        SORGU = SORGU & " GROUP BY " & tper & "stkhdet.a_cari_id, " & tfrm & "cari.a_kod, " & tfrm & "cari.a_adi, " & tfrm & "cari.a_fgsm, " & tfrm & "cari.a_htur, "
        SORGU = SORGU & " " & tfrm & "cari.a_hgrp, " & tfrm & "cari.a_barkod"

        FARE(Me, 1)
        ' Label1 receives the row count, which is the number of distinct customers found.
        DT_OKURLAR = SQL_TABLO(SORGU, "TABLO", True, True, True)
        DG1.DataSource = DT_OKURLAR
        FARE(Me, 0)
        Label1.Text = DT_OKURLAR.Rows.Count
        'Okur Olusturuldu
        Dim RY As New RAPOR_YARAT
        ' The complete SELECT, with its filters and GROUP BY, becomes the body of dbo.Okurlar. The
        ' product query below and Button4_Click and Button5_Click read that view, so they reflect
        ' this search only after this statement has been handed to RY.OLUSTUR.
        SORGU = "CREATE VIEW dbo.Okurlar AS " & SORGU
        RY.OLUSTUR(SORGU, "Okurlar")

        'Urunler
        SORGU = ""
        ' adet is COUNT(1), the number of stkhdet lines per stock, not the quantity: two lines of
        ' 3 and 5 copies give adet 2. TOP 100 PERCENT keeps the ORDER BY legal once the text
        ' becomes a view body, because SQL Server rejects ORDER BY in a view without TOP.
        SORGU = "SELECT TOP 100 PERCENT dbo." & tfrm & "stok.a_kod, dbo." & tfrm & "stok.a_adi, COUNT(1) AS adet, "
        SORGU = SORGU & " dbo." & tfrm & "yayinevi.a_adi AS Yayinci,"
        SORGU = SORGU & " SUM(" & tper & "stkhdet.a_tutar) AS Tutar "
        SORGU = SORGU & " FROM dbo." & tfrm & "stok INNER JOIN"
        SORGU = SORGU & " dbo." & tper & "stkhdet ON dbo." & tfrm & "stok.a_id = dbo." & tper & "stkhdet.a_stok_id INNER JOIN"
        ' Okurlar is grouped on a_cari_id together with that customer's cari columns, so joining
        ' it restricts lines to the found customers. Apart from line type and depot, no date,
        ' branch or stock condition is repeated here, so those customers' lines outside
        ' TbTarih1..2 are also counted.
        SORGU = SORGU & " dbo.Okurlar ON dbo." & tper & "stkhdet.a_cari_id = dbo.Okurlar.a_cari_id"
        SORGU = SORGU & " LEFT OUTER JOIN  dbo." & tfrm & "yayinevi ON dbo." & tfrm & "stok.a_yayinevi = dbo." & tfrm & "yayinevi.a_id"
        SORGU = SORGU & " WHERE (dbo." & tper & "stkhdet.a_tur = 10 OR dbo." & tper & "stkhdet.a_tur = 11)"
        If CbM_Depo1.X_Secilenler("ID") <> "" Then SORGU = SORGU & " AND (dbo." & tper & "stkhdet.a_ambar_id IN(" & CbM_Depo1.X_Secilenler("ID") & "))"
        SORGU = SORGU & " GROUP BY dbo." & tfrm & "stok.a_kod, dbo." & tfrm & "stok.a_adi, dbo." & tfrm & "yayinevi.a_adi"
        SORGU = SORGU & " ORDER BY COUNT(1) DESC"


        FARE(Me, 1)
        ' Button2_Click reports this table, not DG3's result.
        DT_URUNLER = SQL_TABLO(SORGU, "TABLO", True, True, True)
        DG2.DataSource = DT_URUNLER
        FARE(Me, 0)
        'Urunler Olusturuldu
        RY = New RAPOR_YARAT
        SORGU = "CREATE VIEW dbo.Urunler AS " & SORGU
        RY.OLUSTUR(SORGU, "Urunler")
        '------------------------------------------

        TOPLAM_TUTAR = 0
        TOPLAM_ADET = 0
        For L = 0 To DT_URUNLER.Rows.Count - 1
            TOPLAM_TUTAR += NULD(DT_URUNLER, L, "Tutar")
            TOPLAM_ADET += NULD(DT_URUNLER, L, "adet")
        Next

        ' Collects distinct (a_tur, a_id) pairs from stkhdet lines that pass the same customer-id,
        ' type, date, depot, stock and creation-date conditions as the customer query. Unlike that
        ' query, there is no branch condition and no join to cari. Grouping on both columns
        ' removes duplicate pairs.
        SORGU = ""
        SORGU = " SELECT TOP 100 PERCENT dbo." & tper & "stkhdet.a_tur, dbo." & tper & "stkhdet.a_id"
        SORGU = SORGU & " FROM dbo." & tper & "stkhdet INNER JOIN"
        SORGU = SORGU & " dbo." & tfrm & "stok ON dbo." & tper & "stkhdet.a_stok_id = dbo." & tfrm & "stok.a_id"
        '-----------------------
        SORGU = SORGU & " WHERE   (" & tper & "stkhdet.a_cari_id <> 0) "
        SORGU = SORGU & " AND (" & tper & "stkhdet.a_cari_id <> 1) "
        '-----------------------
        SORGU = SORGU & " AND (" & tper & "stkhdet.a_tur = 10 OR " & tper & "stkhdet.a_tur = 11)"
        SORGU = SORGU & " AND (" & tper & "stkhdet.a_tarih Between N'" & TbTarih1.TarihUk & "' and N'" & TbTarih2.TarihUk & "') "
        If CbM_Depo1.X_Secilenler("ID") <> "" Then SORGU = SORGU & " AND (" & tper & "stkhdet.a_ambar_id IN(" & CbM_Depo1.X_Secilenler("ID") & "))"


        If Val(HL_LISTE3.T_Kod.Tag) <> 0 Then SORGU = SORGU & " AND (" & tfrm & "stok.a_yazar = " & Val(HL_LISTE3.T_Kod.Tag) & ")"
        If Val(HL_LISTE4.T_Kod.Tag) <> 0 Then SORGU = SORGU & " AND (" & tfrm & "stok.a_yayinevi = " & Val(HL_LISTE4.T_Kod.Tag) & ")"
        If Val(HL_LISTE2.T_Kod.Tag) <> 0 Then SORGU = SORGU & " AND (" & tfrm & "stok.a_id = " & Val(HL_LISTE2.T_Kod.Tag) & ")"
        If SGruplar1.G1.Text <> eyaz.eyazdll4.XL_Tumu Then SORGU = SORGU & " AND (" & tfrm & "stok.a_grup1 = N'" & Replace(SGruplar1.G1.Text, "'", "''") & "')"
        If SGruplar1.G2.Text <> eyaz.eyazdll4.XL_Tumu Then SORGU = SORGU & " AND (" & tfrm & "stok.a_grup2 = N'" & Replace(SGruplar1.G2.Text, "'", "''") & "')"
        If SGruplar1.G3.Text <> eyaz.eyazdll4.XL_Tumu Then SORGU = SORGU & " AND (" & tfrm & "stok.a_grup3 = N'" & Replace(SGruplar1.G3.Text, "'", "''") & "')"
        If SGruplar1.G4.Text <> eyaz.eyazdll4.XL_Tumu Then SORGU = SORGU & " AND (" & tfrm & "stok.a_grup4 = N'" & Replace(SGruplar1.G4.Text, "'", "''") & "')"
        If TextBox8.Text <> "" Then SORGU = SORGU & " AND (" & tfrm & "stok.a_grup5 = N'" & Replace(TextBox8.Text, "'", "''") & "')"
        If TextBox9.Text <> "" Then SORGU = SORGU & " AND (" & tfrm & "stok.a_grup6 = N'" & Replace(TextBox9.Text, "'", "''") & "')"
        '-----------------------

        '-----------------------------------------------------------------
        If CheckBox1.Checked = True Then
            SORGU = SORGU & " AND (" & tfrm & "stok.a_id IN ("
            SORGU = SORGU & " SELECT a_id"
            SORGU = SORGU & " FROM " & tfrm & "stok "
            SORGU = SORGU & " WHERE (a_cdate BETWEEN '" & TbTarih3.TarihUk & "' and '" & TbTarih4.TarihUk & "')"
            SORGU = SORGU & " ))"
        End If
        '-----------------------------------------------------------------
        SORGU = SORGU & " GROUP BY dbo." & tper & "stkhdet.a_tur, dbo." & tper & "stkhdet.a_id"
        'Fatura Listesi Olusturuldu

        RY = New RAPOR_YARAT
        ' The next query refers to this view by the plain name Faturalar.
        SORGU = "CREATE VIEW dbo.Faturalar AS " & SORGU
        RY.OLUSTUR(SORGU, "Faturalar")
        '------------------------------------------
        SORGU = "SELECT " & tfrm & "stok.a_kod, " & tfrm & "stok.a_adi, SUM(" & tper & "stkhdet.a_mik) AS adet, "
        SORGU = SORGU & " dbo." & tfrm & "yayinevi.a_adi AS Yayinci, "
        SORGU = SORGU & " SUM(" & tper & "stkhdet.a_tutar) AS Tutar "
        SORGU = SORGU & " FROM Faturalar INNER JOIN"
        SORGU = SORGU & " " & tper & "stkhdet ON Faturalar.a_tur = " & tper & "stkhdet.a_tur AND Faturalar.a_id = " & tper & "stkhdet.a_id INNER JOIN"
        SORGU = SORGU & " " & tfrm & "stok ON " & tper & "stkhdet.a_stok_id = " & tfrm & "stok.a_id"
        SORGU = SORGU & " LEFT OUTER JOIN  dbo." & tfrm & "yayinevi ON dbo." & tfrm & "stok.a_yayinevi = dbo." & tfrm & "yayinevi.a_id"
        SORGU = SORGU & " GROUP BY " & tfrm & "stok.a_kod, " & tfrm & "stok.a_adi, dbo." & tfrm & "yayinevi.a_adi"
        SORGU = SORGU & " ORDER BY SUM(" & tper & "stkhdet.a_mik) DESC"

        FARE(Me, 1)
        ' This query is not wrapped in a view, so its ORDER BY needs no TOP, and the result goes
        ' only to DG3.
        DT2 = SQL_TABLO(SORGU, "TABLO", False, False, False)
        DG3.DataSource = DT2
        FARE(Me, 0)

        '------------------------------------------
        TOPLAM_TUTAR = 0
        TOPLAM_ADET = 0
        For L = 0 To DT2.Rows.Count - 1
            TOPLAM_TUTAR += NULD(DT2, L, "Tutar")
            TOPLAM_ADET += NULD(DT2, L, "adet")
        Next
        ' Button4_Click joins Okurlar, so it is enabled only after that view statement has been
        ' handed over.
        Button4.Enabled = True
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        'Burada okurları Gonder
        Dim L As Integer = 0
        ' Writes one tbl_smsgon row for each row of the chosen list that has non-empty a_fgsm,
        ' a_adi and a_kod; rows missing any of them are skipped. KOD is placed unquoted as
        ' a_kulid. Nothing here removes earlier rows, so running it twice inserts every qualifying
        ' row twice.
        Dim A_Aciklama As String = ""
        Dim A_GSM As String = ""
        Dim S As String = ""
        Dim Sorgu As String = ""
        Dim DT As New DataTable

        Select Case ComboBox1.SelectedIndex

            Case 0 'Hedef Müşteri Kitlesi
                ' If the grid was never filled, DT stays the empty table created above. No row is
                ' inserted, but the message at the end still appears.
                If DG1.DataSource IsNot Nothing Then DT = DG1.DataSource
                For L = 0 To DT.Rows.Count - 1
                    If NULA(DT, L, "a_fgsm") <> "" And NULA(DT, L, "a_adi") <> "" And NULA(DT, L, "a_kod") <> "" Then
                        A_GSM = NULA(DT, L, "a_fgsm")
                        A_Aciklama = NULA(DT, L, "a_adi")
                        S = NULA(DT, L, "a_kod")
                        Sorgu = ""
                        Sorgu = "INSERT INTO tbl_smsgon"
                        Sorgu = Sorgu & " (a_kulid, a_kod, a_adi, a_gsm)"
                        Sorgu = Sorgu & " VALUES (" & KOD & ", N'" & Replace(S, "'", "''") & "', N'" & Replace(A_Aciklama, "'", "''") & "', N'" & Replace(A_GSM, "'", "''") & "')"
                        SQL_KOS(Sorgu)
                    End If
                Next

            Case 1 'Alanlar Listesi
                If DG4.DataSource IsNot Nothing Then DT = DG4.DataSource
                For L = 0 To DT.Rows.Count - 1
                    ' DG4's table has no a_cari_id column. The loop reads only a_kod, a_adi and
                    ' a_fgsm, which all three lists provide.
                    If NULA(DT, L, "a_fgsm") <> "" And NULA(DT, L, "a_adi") <> "" And NULA(DT, L, "a_kod") <> "" Then
                        A_GSM = NULA(DT, L, "a_fgsm")
                        A_Aciklama = NULA(DT, L, "a_adi")
                        S = NULA(DT, L, "a_kod")
                        Sorgu = ""
                        Sorgu = "INSERT INTO tbl_smsgon"
                        Sorgu = Sorgu & " (a_kulid, a_kod, a_adi, a_gsm)"
                        Sorgu = Sorgu & " VALUES (" & KOD & ", N'" & Replace(S, "'", "''") & "', N'" & Replace(A_Aciklama, "'", "''") & "', N'" & Replace(A_GSM, "'", "''") & "')"
                        SQL_KOS(Sorgu)
                    End If
                Next

            Case 2 'Almayanlar Listesi
                If DG5.DataSource IsNot Nothing Then DT = DG5.DataSource
                For L = 0 To DT.Rows.Count - 1
                    If NULA(DT, L, "a_fgsm") <> "" And NULA(DT, L, "a_adi") <> "" And NULA(DT, L, "a_kod") <> "" Then
                        A_GSM = NULA(DT, L, "a_fgsm")
                        A_Aciklama = NULA(DT, L, "a_adi")
                        S = NULA(DT, L, "a_kod")
                        Sorgu = ""
                        Sorgu = "INSERT INTO tbl_smsgon"
                        Sorgu = Sorgu & " (a_kulid, a_kod, a_adi, a_gsm)"
                        Sorgu = Sorgu & " VALUES (" & KOD & ", N'" & Replace(S, "'", "''") & "', N'" & Replace(A_Aciklama, "'", "''") & "', N'" & Replace(A_GSM, "'", "''") & "')"
                        SQL_KOS(Sorgu)
                    End If
                Next
        End Select

        ' This message shows for every selection, including when no row was inserted.
        SORU("Dikkat!!!", "Mesajlar Oluşturuldu!!SMS Modülünden gönderebilirsiniz.", "T")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Opens the r_mkitle.frx layout as a child window of F_ANA and passes DT_OKURLAR directly
        ' as the data, with an empty R_SQL. Before any search, this is the empty field table.
        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        FR.R_DOSYA = "r_mkitle.frx"
        FR.R_VERI = DT_OKURLAR
        FR.R_SQL = ""
        FR.MdiParent = F_ANA
        FR.Show()
        FARE(Me, 0)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Same as Button1_Click but uses r_mkiturun.frx and DT_URUNLER, whose adet column counts
        ' lines rather than quantities.
        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        FR.R_DOSYA = "r_mkiturun.frx"
        FR.R_VERI = DT_URUNLER
        FR.R_SQL = ""
        FR.MdiParent = F_ANA
        FR.Show()
        FARE(Me, 0)
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        ' Calistir is called again right after each change of Birlikte.
        SGruplar1.Birlikte = CheckBox2.Checked
        SGruplar1.Calistir()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim SORGU As String = ""
        Dim DT As New DataTable
        ' Sums a_mik per Okurlar customer over type 10/11 lines in TbTarih5..6, under the second
        ' filter set (CbM_Depo2, HL_LISTE6 to 8, SGruplar2, TextBox1/2, CheckBox4). The INNER
        ' JOINs drop customers with no matching line, and Button5_Click relies on that absence to
        ' find customers who did not buy.
        SORGU = "SELECT Okurlar.a_kod, Okurlar.a_adi, Okurlar.a_fgsm, Okurlar.a_htur, Okurlar.a_hgrp, Okurlar.a_barkod, SUM(DET.a_mik) AS toplam"
        SORGU = SORGU & " FROM "
        SORGU = SORGU & " Okurlar INNER JOIN"
        SORGU = SORGU & " " & tper & "stkhdet AS DET ON Okurlar.a_cari_id = DET.a_cari_id INNER JOIN"
        SORGU = SORGU & " " & tfrm & "stok AS STK ON DET.a_stok_id = STK.a_id"
        SORGU = SORGU & " WHERE "
        SORGU = SORGU & " (DET.a_tarih BETWEEN N'" & TbTarih5.TarihUk & "' AND N'" & TbTarih6.TarihUk & "') "
        SORGU = SORGU & " AND (DET.a_tur = 10 OR DET.a_tur = 11) "
        If CbM_Depo2.X_Secilenler("ID") <> "" Then
            SORGU = SORGU & " AND (DET.a_ambar_id IN(" & CbM_Depo2.X_Secilenler("ID") & "))"
        End If
        ' The same Val rule applies: an empty or zero tag adds no condition.
        If Val(HL_LISTE6.T_Kod.Tag) <> 0 Then SORGU = SORGU & " AND (STK.a_id = " & Val(HL_LISTE6.T_Kod.Tag) & ") "
        If Val(HL_LISTE7.T_Kod.Tag) <> 0 Then SORGU = SORGU & " AND (STK.a_yazar = " & Val(HL_LISTE7.T_Kod.Tag) & ") "
        If Val(HL_LISTE8.T_Kod.Tag) <> 0 Then SORGU = SORGU & " AND (STK.a_yayinevi = " & Val(HL_LISTE8.T_Kod.Tag) & ") "
        If SGruplar2.G1.Text <> eyaz.eyazdll4.XL_Tumu Then SORGU = SORGU & " AND (STK.a_grup1 = N'" & Replace(SGruplar2.G1.Text, "'", "''") & "') "
        If SGruplar2.G2.Text <> eyaz.eyazdll4.XL_Tumu Then SORGU = SORGU & " AND (STK.a_grup2 = N'" & Replace(SGruplar2.G2.Text, "'", "''") & "') "
        If SGruplar2.G3.Text <> eyaz.eyazdll4.XL_Tumu Then SORGU = SORGU & " AND (STK.a_grup3 = N'" & Replace(SGruplar2.G3.Text, "'", "''") & "') "
        If SGruplar2.G4.Text <> eyaz.eyazdll4.XL_Tumu Then SORGU = SORGU & " AND (STK.a_grup4 = N'" & Replace(SGruplar2.G4.Text, "'", "''") & "') "
        If TextBox1.Text <> "" Then SORGU = SORGU & " AND (STK.a_grup5 = N'" & Replace(TextBox1.Text, "'", "''") & "')"
        If TextBox2.Text <> "" Then SORGU = SORGU & " AND (STK.a_grup6 = N'" & Replace(TextBox2.Text, "'", "''") & "')"
        '-----------------------------------------------------------------
        If CheckBox4.Checked = True Then
            ' The CheckBox4 creation-date range comes from TbTarih7 and TbTarih8, independent of
            ' TbTarih3/4.
            SORGU = SORGU & " AND (STK.a_id IN ("
            SORGU = SORGU & " SELECT a_id"
            SORGU = SORGU & " FROM " & tfrm & "stok "
            SORGU = SORGU & " WHERE (a_cdate BETWEEN '" & TbTarih7.TarihUk & "' and '" & TbTarih8.TarihUk & "')"
            SORGU = SORGU & " ))"
        End If
        '-----------------------------------------------------------------
        SORGU = SORGU & " GROUP BY Okurlar.a_kod, Okurlar.a_adi, Okurlar.a_fgsm, Okurlar.a_htur, Okurlar.a_hgrp, Okurlar.a_barkod"
        Dim RY As New RAPOR_YARAT
        ' The complete SELECT becomes the body of dbo.Okurlaralan. It is read back at once below
        ' and again by Button5_Click.
        SORGU = "CREATE VIEW dbo.Okurlaralan AS " & SORGU
        RY.OLUSTUR(SORGU, "Okurlaralan")
        'Okurlar Olusturuldu
        SORGU = "SELECT * FROM dbo.Okurlaralan "
        ' DG4 gets a new table; DT_OKURLAR and DG1 are left unchanged. Button3_Click's second list
        ' reads this grid.
        DT = SQL_TABLO(SORGU, "T", False, False, False)
        DG4.DataSource = DT

        ' When CheckBox5 is checked, the r_mkitlealan.frx report opens on the same table shown in
        ' DG4.
        If CheckBox5.Checked = True Then
            Dim FR As New FR_Goster
            FR.R_TUR = "DATA"
            FR.R_DOSYA = "r_mkitlealan.frx"
            FR.R_VERI = DT
            FR.R_SQL = ""
            FR.MdiParent = F_ANA
            FR.Show()

        End If
        FARE(Me, 0)
        ' Button5_Click joins Okurlaralan, so it is enabled only after that view statement has
        ' been handed over.
        Button5.Enabled = True
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim SORGU As String = ""
        Dim DT As New DataTable

        ' The LEFT OUTER JOIN keeps every Okurlar row, and toplam IS NULL keeps those with no
        ' Okurlaralan row for the same a_kod. If Okurlar holds A, B and C and Okurlaralan holds A
        ' and C, only B is returned. A customer whose summed a_mik is NULL would also pass.
        SORGU = "SELECT Okurlar.a_cari_id, Okurlar.a_kod, Okurlar.a_adi, Okurlar.a_fgsm, Okurlar.a_htur, Okurlar.a_hgrp, Okurlar.a_barkod"
        SORGU = SORGU & " FROM Okurlar LEFT OUTER JOIN"
        SORGU = SORGU & " Okurlaralan ON Okurlar.a_kod = Okurlaralan.a_kod"
        SORGU = SORGU & " WHERE(Okurlaralan.toplam Is NULL)"

        DT = SQL_TABLO(SORGU, "T", False, False, False)
        DG5.DataSource = DT
        ' When CheckBox6 is checked, the r_mkitlealmayan.frx report opens on the same table shown
        ' in DG5.
        If CheckBox6.Checked = True Then
            Dim FR As New FR_Goster
            FR.R_TUR = "DATA"
            FR.R_DOSYA = "r_mkitlealmayan.frx"
            FR.R_VERI = DT
            FR.R_SQL = ""
            FR.MdiParent = F_ANA
            FR.Show()
        End If
        FARE(Me, 0)
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        ' Clears KOD, shows the dialog modally, and copies KOD into TextBox8 (B_ARA_Click's
        ' a_grup5 condition) before disposing the dialog. An empty KOD leaves the text empty, so
        ' no a_grup5 condition is added.
        Dim FOrm As New STOK_GRUP5
        FOrm.KOD = ""
        FOrm.ShowDialog()
        TextBox8.Text = FOrm.KOD
        FOrm.Dispose()
        TextBox8.Focus()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Same as SimpleButton1_Click, but the dialog gets HangiForm "StokGrup6" and the result
        ' fills TextBox9, B_ARA_Click's a_grup6 condition.
        Dim FOrm As New STOK_GRUP6
        FOrm.HangiForm = "StokGrup6"
        FOrm.KOD = ""
        FOrm.ShowDialog()
        TextBox9.Text = FOrm.KOD
        FOrm.Dispose()
        TextBox9.Focus()
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' B_ARA_Click reads TbTarih3 and TbTarih4 only while CheckBox1 is checked, so the boxes
        ' are enabled only then.
        TbTarih3.Enabled = CheckBox1.Checked
        TbTarih4.Enabled = CheckBox1.Checked
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        ' Mirrors CheckBox2_CheckedChanged for SGruplar2, whose texts feed Button4_Click's group
        ' conditions.
        SGruplar2.Birlikte = CheckBox3.Checked
        SGruplar2.Calistir()
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        ' Fills TextBox1, Button4_Click's a_grup5 condition, the same way SimpleButton1_Click
        ' fills TextBox8.
        Dim FOrm As New STOK_GRUP5
        FOrm.KOD = ""
        FOrm.ShowDialog()
        TextBox1.Text = FOrm.KOD
        FOrm.Dispose()
        TextBox1.Focus()
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' Fills TextBox2, Button4_Click's a_grup6 condition, the same way Button6_Click fills
        ' TextBox9.
        Dim FOrm As New STOK_GRUP6
        FOrm.HangiForm = "StokGrup6"
        FOrm.KOD = ""
        FOrm.ShowDialog()
        TextBox2.Text = FOrm.KOD
        FOrm.Dispose()
        TextBox2.Focus()
    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        ' Button4_Click reads TbTarih7 and TbTarih8 only while CheckBox4 is checked, so the boxes
        ' are enabled only then.
        TbTarih7.Enabled = CheckBox4.Checked
        TbTarih8.Enabled = CheckBox4.Checked
    End Sub
End Class
