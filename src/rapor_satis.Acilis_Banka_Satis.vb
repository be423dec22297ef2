' Sets up the sales report form and produces its bank-sales report. On load the form fills its
' report, sort, price, personnel, depot, branch and attribute lists, and it chains its lookup and
' date boxes through their ENT_GIT properties. bankasatis later reads the first date pair and the
' invoice-type, depot and branch selections, builds one grouped SQL query and hands the resulting
' table to an FR_Goster window. kriter rebuilds only the date condition into the public tar field.
Imports eyaz.eyazdll4

Partial Public Class rapor_satis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public filter fragments. kriter empties all five and then fills only tar, so b_a, b_atop,
    ''' hesap and htur stay empty strings after it runs.
    ''' </summary>
    Public b_a As String
    Public b_atop As String
    Public tar As String
    Public hesap As String
    Public htur As String

    ''' <summary>
    ''' form_ilkle runs first and sets TbTarih1 and TbTarih2 to today. The rest of this handler then
    ''' sets up the second date pair, the time boxes and the lookup chain.
    ''' </summary>
    Private Sub rapor_satis_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim sql As String = ""
        Dim tur As New DataTable

        SGruplar1.Calis = True
        SGruplar1.Birlikte = False
        SGruplar1.Calistir()

        form_ilkle()

        ' Each lookup box gets a translated caption and a Tag, and T_ENT_GIT points it at the next
        ' control. This chains YAYINCI, YAZAR, CARI and STOK, and ends at Button1.
        YAYINCI.T_BASLIK.Text = Sozlukde_Bul("Satıcı Yayıncı", L_LISAN)
        YAYINCI.T_BASLIK.Tag = "YAYIN_EVI_Y"
        YAYINCI.T_ENT_GIT = YAZAR

        YAZAR.T_BASLIK.Text = Sozlukde_Bul("Eser Sahibi", L_LISAN)
        YAZAR.T_BASLIK.Tag = "YAZAR_Y"
        YAZAR.T_ENT_GIT = CARI

        CARI.T_BASLIK.Text = Sozlukde_Bul("Cari Hesap", L_LISAN)
        CARI.T_BASLIK.Tag = "CARI_Y"
        CARI.T_ENT_GIT = STOK

        STOK.T_BASLIK.Text = Sozlukde_Bul("Stok", L_LISAN)
        STOK.T_BASLIK.Tag = "STOK_Y"
        STOK.T_ENT_GIT = Button1

        ' Val turns the user code text into a number, and a non-numeric code becomes 0.
        genel.CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)

        ' Items are added in a fixed order, so index 0 is the translated "Tümü" entry selected by
        ' default. Indexes 1 to 5 follow in the order added.
        ComboBox8.Items.Clear()
        ComboBox8.Items.Add(Sozlukde_Bul("Tümü", L_LISAN))
        ComboBox8.Items.Add(Sozlukde_Bul("Küçük", L_LISAN))
        ComboBox8.Items.Add(Sozlukde_Bul("Küçük Eşit", L_LISAN))
        ComboBox8.Items.Add(Sozlukde_Bul("Eşit", L_LISAN))
        ComboBox8.Items.Add(Sozlukde_Bul("Büyük", L_LISAN))
        ComboBox8.Items.Add(Sozlukde_Bul("Büyük Eşit", L_LISAN))
        ComboBox8.SelectedIndex = 0

        TbTarih3.TextBox1.Text = TTAR.TARIH()
        TbTarih4.TextBox1.Text = TTAR.TARIH()
        TbTarih3.ENT_GIT = TbTarih4
        TbTarih4.ENT_GIT = Stextbox1
        Stextbox1.ENT_GIT = Stextbox2
        Stextbox2.ENT_GIT = CbM_Belge

        ' Together the two defaults span a whole day, from 00:00:00 to 23:59:59.
        Stextbox1.TextBox1.Text = "00:00:00"
        Stextbox2.TextBox1.Text = "23:59:59"

        ' An in-memory table of three rows with ids 1 to 3 feeds CbMs1 without a database query. A
        ' selection in that box yields those ids.
        Dim V_evrak As New DataTable
        V_evrak.Columns.Add("a_id", GetType(Integer))
        V_evrak.Columns.Add("a_adi", GetType(String))

        V_evrak.Rows.Add(1, "S")
        V_evrak.Rows.Add(2, "A")
        V_evrak.Rows.Add(3, "T")

        CbMs1.Ekle_Data(V_evrak, "a_id", "a_adi", True)

        ' The activity is compared with the translated text, so the author and publisher panel
        ' appears only when KUL.PRM_Faliyet matches that text in the current language.
        If KUL.PRM_Faliyet = Sozlukde_Bul("Kitap Kırtasiye", L_LISAN) Then
            PNL_YazarYayin.Visible = True
        End If

        sql = ""
        sql = "Select a_id, a_adi"
        sql += " From " & KUL.tfrm & "stok_oznitelik"
        sql += " Order By a_adi"
        tur = SQL_TABLO(sql, "T", False, False, False)

        CbMs2.Ekle_Data(tur, "a_id", "a_adi", False)

        Location = New Point(0, 0)

        Lisan_Yukle("T-SET", Me)

    End Sub

    Sub kriter()
        b_a = ""
        tar = ""
        b_atop = ""
        hesap = ""
        htur = ""

        ' Both ends of BETWEEN are inclusive, so rows dated on either picked day are kept. The
        ' dates come from TbTarih1 and TbTarih2, not from the second pair.
        tar = " AND dbo." & KUL.tper & "nakitgc.a_tarih BETWEEN N'" & TbTarih1.TarihUk & "' AND N'" & TbTarih2.TarihUk & "'"

    End Sub
    ''' <summary>
    ''' Fills the report, sort and price-source lists and loads active personnel and all depots into
    ''' their multi-select boxes.
    ''' </summary>
    Sub form_ilkle()
        Dim sql As String = ""
        Dim Tablo As New DataTable
        Dim TabloSta As New DataTable

        ComboBox4.Items.Clear()
        ComboBox4.Items.Add(Sozlukde_Bul("Müşteri Brüt Karlılık Durumu", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Günlük Gruplu Satışlar", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Günlük KVDli Satışlar", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Günlük Toplam Satışlar Depolu", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Günlük Toplam Satışlar Şubeli", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Günlük Detaylı Satışlar", L_LISAN))

        ComboBox4.Items.Add(Sozlukde_Bul("En Çok Satılanlar", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("En Çok Satılanlar + Depo Girişleri", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Satılmayanlar", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Günlük Satılan Ürünler", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Günlük Satılan Ürünler Gruplu Liste", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Alış Satış Miktarları", L_LISAN))

        ComboBox4.Items.Add(Sozlukde_Bul("Personel Satış Listesi", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Personel Satış Detayları", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Personel Satış Detayları Faturalı", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Personel Satış Toplamları", L_LISAN))

        ComboBox4.Items.Add(Sozlukde_Bul("Personel Satışları Müşteri Gruplu", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Personel Satışları Müşteri + Gün Gruplu", L_LISAN))

        ComboBox4.Items.Add(Sozlukde_Bul("Stok Gruplu Müşteri Satışları", L_LISAN))

        ComboBox4.Items.Add(Sozlukde_Bul("İade Edilen Ürünler", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("İade Edilebilecek Ürünler", L_LISAN))

        ' These two entries exist only for that activity, so every later entry sits two places
        ' further down when they are added.
        If KUL.PRM_Faliyet = Sozlukde_Bul("Kitap Kırtasiye", L_LISAN) Then
            ComboBox4.Items.Add(Sozlukde_Bul("Yayın Evi Satış Toplamları", L_LISAN))
            ComboBox4.Items.Add(Sozlukde_Bul("Yazar Satış Toplamları", L_LISAN))
        End If

        ComboBox4.Items.Add(Sozlukde_Bul("İskontolu Satışlar Raporu", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Satış Ciro Raporu", L_LISAN))

        ' The default is chosen by text, so it works even though one more entry is appended below.
        ComboBox4.Text = Sozlukde_Bul("Müşteri Brüt Karlılık Durumu", L_LISAN)

        ComboBox4.Items.Add(Sozlukde_Bul("Ürün Satış ve Tahsilat Dağılımı", L_LISAN))

        ComboBox2.Items.Clear()
        ComboBox2.Items.Add(Sozlukde_Bul("Stok Koduna Göre", L_LISAN))
        ComboBox2.Items.Add(Sozlukde_Bul("Stok Adına Göre", L_LISAN))
        ComboBox2.Items.Add(Sozlukde_Bul("Stok Barkoduna Göre", L_LISAN))
        ComboBox2.Items.Add(Sozlukde_Bul("Eser Sahibi", L_LISAN))
        ComboBox2.Items.Add(Sozlukde_Bul("Yayınlayan", L_LISAN))
        ComboBox2.Items.Add(Sozlukde_Bul("Saat", L_LISAN))

        tur_doldur()

        TbTarih1.TextBox1.Text = TTAR.TARIH()
        TbTarih2.TextBox1.Text = TTAR.TARIH()

        ComboBox2.Text = Sozlukde_Bul("Stok Koduna Göre", L_LISAN)

        ComboBox10.Items.Clear()
        ComboBox10.Items.Add(Sozlukde_Bul("Alış Fiyatı", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Satış Fiyatı", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Ö.Fiyat1", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Ö.Fiyat2", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Ö.Fiyat3", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Ö.Fiyat4", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Ö.Fiyat5", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Ö.Fiyat6", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("İlk Giren İlk Çıkar Fiyatı", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Son Giren İlk Çıkar Fiyatı", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Ortalama Maliyet", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Üretim Maliyet Fiyatı", L_LISAN))
        ComboBox10.SelectedIndex = 0

        ' Only personnel whose a_statu equals XL_Aktif are offered.
        sql = ""
        sql = "SELECT a_id , a_adi "
        sql += " FROM " & KUL.tfrm & "personel"
        sql += " WHERE a_statu = N'" & XL_Aktif & "'"
        sql += " ORDER BY a_adi"
        Tablo = SQL_TABLO(sql, "T", False, False, False)

        CbMs_Personel.Ekle_Data(Tablo, "a_id", "a_adi", True)

        sql = ""
        sql = "SELECT a_id, a_adi"
        sql += " FROM " & KUL.tfrm & "ambar"
        sql += " ORDER BY a_adi"
        TabloSta = SQL_TABLO(sql, "T", False, False, False)

        CbM_Depo.Ekle_Data(TabloSta, "a_id", "a_adi", True)

    End Sub

    Public Sub bankasatis()
        Dim ds As New DataTable
        Dim Sql As String
        Dim wheredepo As String = ""
        Dim wheresube As String = ""
        ' An empty invoice-type selection falls back to the types SatisFatGetir returns. Otherwise
        ' only the picked ids go into the IN list.
        Dim s_Fatura As String = CbM_Belge.X_Secilenler("ID")
        Dim whereFat As String
        If s_Fatura = "" Then

            whereFat = " AND ("
            whereFat = whereFat & "StkhDet.a_fattur IN (" & SatisFatGetir() & " ))"
        Else
            whereFat = " AND (StkhDet.a_fattur IN ( " & s_Fatura & "))"
        End If
        ' No depot filter is added when nothing is picked, so every depot counts.
        If CbM_Depo.X_Secilenler("ID") <> "" Then
            wheredepo = " AND (StkhMas.a_ambar_id IN( " & CbM_Depo.X_Secilenler("ID") & "))"
        Else
            wheredepo = ""
        End If


        Sql = ""

        ' Quantity, VAT, discount and total are summed, but the unit price is a plain average of
        ' line prices. For example, lines of 2 at 10 and 1 at 16 give a_mik 3 and a_brmfiy 13, not
        ' the weighted 12. The firm name and date texts become constant columns with any ' doubled
        ' so each literal stays closed.
        Sql = "SELECT StkhMas.a_bno, StkhMas.a_tarih, Stok.a_kod, Stok.a_adi, Stok.a_birim, SUM(StkhDet.a_mik) AS a_mik, AVG(StkhDet.a_brmfiy) AS a_brmfiy, SUM(StkhDet.a_kdvtut) "
        Sql = Sql & " AS a_kdv, SUM(StkhDet.a_isktut) AS a_isktut, SUM(StkhDet.a_tutar) AS a_tutar, Banka.a_kod AS bankakod, Banka.a_adi AS banka, N'" & Replace(KUL.FIRAD & "", "'", "''") & "' AS firma, "
        Sql = Sql & " N'" & Replace(TbTarih1.TextBox1.Text & "", "'", "''") & "' AS itar, N'" & Replace(TbTarih2.TextBox1.Text & "", "'", "''") & "' AS star,  "
        Sql = Sql & " FaturaKapat.a_evrak AS tur, FaturaKapat.a_etur AS turkod"
        ' Stock lines are inner-joined to their header and stock card. faturakapat and banka hang
        ' off them through right outer joins, so a line without a closing record is still listed
        ' with null bank columns.
        Sql = Sql & " FROM " & KUL.tfrm & "banka AS Banka RIGHT OUTER JOIN"
        Sql = Sql & " " & KUL.tper & "faturakapat AS FaturaKapat ON Banka.a_id = FaturaKapat.a_refid RIGHT OUTER JOIN"
        Sql = Sql & " " & KUL.tper & "stkhdet AS StkhDet INNER JOIN"
        Sql = Sql & " " & KUL.tper & "stkhmas AS StkhMas ON StkhDet.a_tur = StkhMas.a_tur AND StkhDet.a_id = StkhMas.a_id INNER JOIN"
        Sql = Sql & " " & KUL.tfrm & "stok AS Stok ON StkhDet.a_stok_id = Stok.a_id ON FaturaKapat.a_ftur = StkhDet.a_fattur AND FaturaKapat.a_fid = StkhDet.a_fatid"
        Sql = Sql & "  WHERE (StkhMas.a_tarih BETWEEN N'" & TbTarih1.TarihUk & "' AND N'" & TbTarih2.TarihUk & "')"
        Sql = Sql & " " & whereFat
        Sql = Sql & " " & wheredepo

        ' With branches picked, rows from those branches and rows with no branch are kept. With
        ' none picked, only rows with no branch remain.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            Sql = Sql & " AND (StkhMas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR StkhMas.a_sube_id IS NULL )"
        Else
            Sql = Sql & " AND (StkhMas.a_sube_id IS NULL)"
        End If
        ' One output row per voucher number, date, stock item, bank and closing document type. The
        ' same item on one voucher closed through two banks therefore gives two rows.
        Sql = Sql & " GROUP BY StkhMas.a_bno, StkhMas.a_tarih, Stok.a_kod, Stok.a_adi, Stok.a_birim, Banka.a_kod, Banka.a_adi,FaturaKapat.a_evrak , FaturaKapat.a_etur "

        ds = SQL_TABLO(Sql, "VERI", True, True, True)

        ' The viewer receives the finished table with R_TUR "DATA" and an empty R_SQL, and uses
        ' the r_bankasatis.frx layout. It opens as an MDI child of genel.F_ANA without blocking,
        ' so the lines after Show run at once.
        Dim a_goster As New FR_Goster

        a_goster.R_TUR = "DATA"
        a_goster.R_DOSYA = "r_bankasatis.frx"

        a_goster.R_VERI = ds
        a_goster.R_SQL = ""

        a_goster.MdiParent = genel.F_ANA
        a_goster.Show()

        FARE(Me, 0)
        TbTarih1.Focus()

    End Sub

End Class
