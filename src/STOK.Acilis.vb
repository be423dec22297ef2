' Sets up the stock form when it loads. It calls Ozellik_Yukle with "T-SET", points TABLO at the
' company's stock table, and hides tabs and fields by menu permission, by parameters 058 and 104
' and by the license package text. It then defines the columns of the form's grids and fills the
' lists: fixed ones in code, and the others from company-prefixed tables (KUL.tfrm), the
' period-prefixed maxid table (KUL.tper) and tbl_doviz and tbl_userfrm read through B_SQL. Order
' matters in places: grup1 and grup2 are read before XGrid6 uses them, temizle runs before several
' lists are cleared and refilled, and Lisan_Yukle runs after the lists are filled. Last, it
' restores the user's saved tab (recording it in TabAdi) and barcode text through Kul_Param, and
' decides which fields are editable or visible.
Imports System.Data.OleDb
Imports eyaz.eyazdll4
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors
Partial Public Class STOK
    ''' <summary>
    ''' Runs once when the form loads. Nothing here catches exceptions except the Try around the
    ''' saved-tab lookup, so a failing query or call stops the handler at that step, and every
    ''' control set further down keeps its designer state.
    ''' </summary>
    Private Sub STOK_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' One Arial 10 font is shared by every grid column built below.
        Dim SQL$ = "", T As DataTable = New DataTable, Zrow As Long, grup1 As DataTable = New DataTable, grup2 As DataTable = New DataTable, para As DataTable = New DataTable, fnt As Font = New Font("Arial", 10, FontStyle.Regular)

        ' Called first, before any column or list exists. The matching Lisan_Yukle call with the
        ' same "T-SET" key comes near the end, once all lists are filled.
        Ozellik_Yukle("T-SET", Me)

        ' TABLO is prefixed with the company prefix, so each company reads its own stock table.
        TABLO = KUL.tfrm & "stok"
        ' Moves the form to point (0, 0), the top-left corner of its container or screen.
        Location = New Point(0, 0)
        ' Tabs are hidden according to the user's menu permissions, checked by user code.
        If Menuye_Yetkili_mi("MenuItem31", Val(KUL.KOD)) = False Then
            ' A false result for MenuItem31 hides TabPage7. Nothing in this method shows the page
            ' again once it is hidden.
            TabPage7.PageVisible = False
        End If
        ' The order grid and its lists are built only when the user may use orders. Otherwise the
        ' tab is hidden and XGrid7 stays without columns.
        If Menuye_Yetkili_mi("MenuItem9", Val(KUL.KOD)) = False Then
            TabPage19.PageVisible = False
        Else
            'XGrid7
            Dim tblSipTur As DataTable = New DataTable
            ' Order types are read from the maxid table rows whose type is SIPFIS, sorted by name.
            SQL = "Select a_gc, a_id, a_kod, a_adi"
            ' Order types come from the period-prefixed maxid table (KUL.tper). The stock, brand,
            ' group and size-group tables below use the company prefix KUL.tfrm instead.
            SQL &= " From " & KUL.tper & "maxid"
            SQL &= " Where  a_tur = N'SIPFIS'"
            ' Order types are limited to the ids listed in Siparis_Yetki. That string is placed
            ' directly inside IN(...), so it must be a comma-separated id list.
            SQL &= " AND a_id IN(" & Siparis_Yetki & ")"
            ' Sorting by a_adi fixes the order of the rows handed to LCD_doldur.
            SQL &= " Order By a_adi"
            tblSipTur = SQL_TABLO(SQL, "T")

            ' Order types are listed by name; a_id is the value kept for each one.
            LCD_doldur(tblSipTur, "a_id", "a_adi", CB_SipTur)
            'Sipariş Durumu
            CB_SipDurum.Items.Clear()
            ' The first item, open orders, is the default. The last item stands for all orders.
            CB_SipDurum.Items.Add(Sozlukde_Bul("Açık", L_LISAN))
            ' Kapanan is translated through Sozlukde_Bul with L_LISAN, as Açık is. XL_Tumu is used
            ' as it stands.
            CB_SipDurum.Items.Add(Sozlukde_Bul("Kapanan", L_LISAN))
            CB_SipDurum.Items.Add(XL_Tumu)
            CB_SipDurum.SelectedIndex = 0

            ' XGrid7 gets eleven columns, indexes 0 to 10, one per order field. Columns 5 to 8 and
            ' 10 pass "0" and the pattern "##,###.#0". İsk Tutar (9) passes neither, though it
            ' passes the same value 4 as the other numeric columns.
            XGrid7.X_Kolon_Ekle("T", 0, "Sip Tarih", "a_tarih", 120, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
            XGrid7.X_Kolon_Ekle("T", 1, "Cari Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
            XGrid7.X_Kolon_Ekle("T", 2, "Sip Ack", "a_ack", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
            XGrid7.X_Kolon_Ekle("T", 3, "Sip Tel", "a_tel", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
            XGrid7.X_Kolon_Ekle("T", 4, "Depo Adı", "a_depo", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
            XGrid7.X_Kolon_Ekle("T", 5, "Sip Mik", "a_mik", 100, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
            XGrid7.X_Kolon_Ekle("T", 6, "Sip Kapanan", "a_kapamik", 100, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
            XGrid7.X_Kolon_Ekle("T", 7, "Sip Kalan", "a_kalan", 100, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
            XGrid7.X_Kolon_Ekle("T", 8, "Brm Fiyat", "a_brmfiy", 100, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
            XGrid7.X_Kolon_Ekle("T", 9, "İsk Tutar", "a_isktut", 100, 100, "", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
            XGrid7.X_Kolon_Ekle("T", 10, "Tutar", "a_tutar", 100, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
            ' Each grid here that calls X_Tasarim_Yukle does so after its last X_Kolon_Ekle call.
            ' XGrid7's call stays inside the permission branch, so it runs only when the columns
            ' above were added.
            XGrid7.X_Tasarim_Yukle()
        End If
        If Menuye_Yetkili_mi("MenuItem309", Val(KUL.KOD)) = False Then
            ' MenuItem309 is checked for every user whatever the order permission was, and it only
            ' hides TabPage14.
            TabPage14.PageVisible = False
        End If
        ' The tab is hidden only for an explicit No or an empty parameter. Further down, the
        ' e-commerce setup runs only when the value is exactly XL_Evet, so any other value shows
        ' the tab without that setup.
        If Parametre(-1, "058") = XL_Hayir Or Parametre(-1, "058") = "" Then
            TabPage4.PageVisible = False
        End If
        'Eğer GalbeRex Mini Lisanstır ise ETicaret ve Etiket Alanları Gizlenir.
        If FirmaLisansBil.LicensePackageInfo = " 3  (*) T-Set ML Mini" Then
            ' Six tab pages are hidden here (TabPage8, 9, 13, 17, 18 and 20), together with the
            ' named labels, boxes and buttons, GroupBox7 and pnlEticaretFiyat. Nothing in this
            ' method makes them visible again.
            TabPage8.PageVisible = False
            TabPage9.PageVisible = False
            TabPage13.PageVisible = False
            TabPage17.PageVisible = False
            TabPage18.PageVisible = False
            TabPage20.PageVisible = False
            Label143.Visible = False
            ' ComboBox29 is hidden here but is still cleared and filled further down, so its list
            ' exists even when the box is not shown.
            ComboBox29.Visible = False
            L_EXT_POS_KISIM.Visible = False
            TextBox76.Visible = False
            SimpleButton29.Visible = False
            L_EXT_TERAZI.Visible = False
            TextBox75.Visible = False
            CheckBox12.Visible = False
            L_ETIC_MARKA.Visible = False
            ' ComboBox18 also stays hidden for this package, yet it still receives the brand list
            ' below.
            ComboBox18.Visible = False
            L_ETIC_MODEL.Visible = False
            ComboBox19.Visible = False
            Label149.Visible = False
            TextBox92.Visible = False
            SimpleButton30.Visible = False
            GroupBox7.Visible = False
            pnlEticaretFiyat.Visible = False
        End If
        ' XGrid1 reads fields a_stokid, a_renkid, KOD, ADI and COLORCOD into columns 0 to 4. The
        ' two id columns and the RGB column pass False where the code and name columns pass True.
        XGrid1.X_Kolon_Ekle("T", 0, "Stok_Id", "a_stokid", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 1, "Renk_Id", "a_renkid", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 2, "Renk Kodu", "KOD", 100, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 3, "Renk Adı", "ADI", 200, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 4, "RGB Kod", "COLORCOD", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        '
        DG3.X_Kolon_Ekle("T", 0, "Barkod", "Barkod_Nosu", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        ' DG3's columns, Barkod through Barkod Tipi, take indexes 0 to 4. Çarpanı and Fiyatı use
        ' the five-decimal pattern "##,###.#####".
        DG3.X_Kolon_Ekle("T", 1, "Birimi", "a_birim", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DG3.X_Kolon_Ekle("T", 2, "Çarpanı", "a_bcarp", 100, 100, "0", "##,###.#####", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DG3.X_Kolon_Ekle("T", 3, "Fiyatı", "a_fiyat", 100, 100, "0", "##,###.#####", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DG3.X_Kolon_Ekle("T", 4, "Barkod Tipi", "a_bartip", 100, 100, "", "", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DG3.X_Tasarim_Yukle()
        '
        XGrid4.X_Kolon_Ekle("T", 0, "Depo_Id", "a_depo_id", 100, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        ' XGrid4 carries depot, lot and serial fields in columns 0 to 3 and the totals GTOP, CTOP
        ' and KTOP in columns 4 to 6. Those totals are the only columns on the form that use the
        ' pattern "##,##0.###".
        XGrid4.X_Kolon_Ekle("T", 1, "Depo Adı", "a_adi", 200, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid4.X_Kolon_Ekle("T", 2, "Parti Numarası", "a_partino", 200, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid4.X_Kolon_Ekle("T", 3, "Seri/Lot Nosu", "a_lotno", 200, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid4.X_Kolon_Ekle("T", 4, "Giriş Miktar Toplamı", "GTOP", 100, 100, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid4.X_Kolon_Ekle("T", 5, "Çıkış Miktar Toplamı", "CTOP", 100, 100, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid4.X_Kolon_Ekle("T", 6, "Kalan Miktar Toplamı", "KTOP", 100, 100, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid4.X_Tasarim_Yukle()
        '
        XGrid3.X_Kolon_Ekle("T", 0, "Depo İd", "a_id", 70, 70, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid3.X_Kolon_Ekle("T", 2, "Depo Adı", "a_adi", 140, 140, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        '
        DGV2.X_Kolon_Ekle("T", 0, "Tarih", "Tarih", 70, 70, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        ' DGV2 and XGrid2 share their first six headers, Tarih through Cari Adı. DGV2 reads the
        ' date from field Tarih and XGrid2 from a_tarih, so the two grids expect differently named
        ' date columns.
        DGV2.X_Kolon_Ekle("T", 1, "Evrak Adı", "Evrak_Adi", 80, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 2, "Evrak No", "Evrak_No", 80, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 3, "Belge No", "Belge_No", 80, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 4, "Cari Kodu", "Musteri_Kodu", 80, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 5, "Cari Adı", "Musteri_Adi", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 6, "Miktar", "Miktar", 50, 50, "0", "##,###.#####", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 7, "B.Fiyat", "Birim_Fiyat", 50, 50, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 8, "Tutar", "Tutar", 60, 60, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 9, "İsk1%", "Iskonto_Orani", 40, 40, "0", "", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 10, "İsk2%", "Iskonto_Orani1", 40, 40, "0", "", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 11, "İsk3%", "Iskonto_Orani2", 40, 40, "0", "", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        ' Tur and Id, columns 12 and 13, pass False in the same argument where the shown columns
        ' pass True, as the id columns of the other grids do.
        DGV2.X_Kolon_Ekle("T", 12, "Tur", "a_tur", 40, 40, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 13, "Id", "a_id", 40, 40, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 14, "Hok6_Id", "a_hk6_sira", 10, 10, "0", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 15, "Hok6_Değer", "a_deger", 70, 70, "0", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 16, "Bağlı Evrak Adı", "BEvrak_Adi", 90, 90, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        ' The creation and update stamps, columns 17 to 20, pass the date and time patterns
        ' "dd.MM.yyyy" and "HH:mm:ss" instead of numeric ones.
        DGV2.X_Kolon_Ekle("T", 17, "Oluşturma Tarihi", "a_cdate", 100, 10, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 18, "Oluşturma Saati", "a_ctime", 100, 10, "", "HH:mm:ss", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 19, "Güncelleme Tarihi", "a_mdate", 100, 10, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 20, "Güncelleme Saati", "a_mtime", 100, 10, "", "HH:mm:ss", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)

        DGV2.X_Tasarim_Yukle()

        XGrid2.X_Kolon_Ekle("T", 0, "Tarih", "a_tarih", 70, 70, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 1, "Evrak Adı", "Evrak_Adi", 80, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 2, "Evrak No", "Evrak_No", 80, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 3, "Belge No", "Belge_No", 80, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 4, "Cari Kodu", "Musteri_Kodu", 80, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 5, "Cari Adı", "Musteri_Adi", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 6, "Miktar", "a_mik", 50, 50, "0", "##,###.#####", 4, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 7, "Tutar", "a_tutar", 60, 60, "0", "##,###.###", 4, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        ' XGrid2 keeps separate quantity columns G.Miktar, Ç.Miktar and Dev.K.Miktar (8 to 10) and
        ' amount columns G.Tutar and Ç.Tutar (12 and 13), next to the general Miktar and Tutar in
        ' 6 and 7.
        XGrid2.X_Kolon_Ekle("T", 8, "G.Miktar", "GMik", 50, 50, "0", "##,###.#####", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 9, "Ç.Miktar", "CMik", 50, 50, "0", "##,###.#####", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 10, "Dev.K.Miktar", "KMik", 50, 50, "0", "##,###.#####", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 11, "B.Fiyat", "Birim_Fiyat", 50, 50, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 12, "G.Tutar", "GTutar", 60, 60, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 13, "Ç.Tutar", "CTutar", 60, 60, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 14, "İsk1%", "Iskonto_Orani", 40, 40, "0", "", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 15, "İsk2%", "Iskonto_Orani1", 40, 40, "0", "", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 16, "İsk3%", "Iskonto_Orani2", 40, 40, "0", "", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 17, "G/C", "a_gc", 90, 90, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 18, "Tur", "a_tur", 40, 40, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 19, "Id", "a_id", 40, 40, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 17, "Oluşturma Tarihi", "a_cdate", 100, 10, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 18, "Oluşturma Saati", "a_ctime", 100, 10, "", "HH:mm:ss", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 19, "Güncelleme Tarihi", "a_mdate", 100, 10, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 20, "Güncelleme Saati", "a_mtime", 100, 10, "", "HH:mm:ss", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        ' Discounts 4 to 6 (Iskonto_Orani3 to Iskonto_Orani5) and the currency fields DTutar,
        ' DovId, DKur, DPB and DBF come after the date and time stamps, in columns 21 to 29.
        XGrid2.X_Kolon_Ekle("T", 21, "İsk4%", "Iskonto_Orani3", 40, 40, "0", "", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 22, "İsk5%", "Iskonto_Orani4", 40, 40, "0", "", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 23, "İsk6%", "Iskonto_Orani5", 40, 40, "0", "", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 24, "Net B.Fiyat", "Net_Birim_Fiyat", 80, 80, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 25, "Döviz Tutar", "DTutar", 60, 60, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 26, "Döviz Id", "DovId", 40, 40, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 27, "Döviz Kur", "DKur", 60, 60, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 28, "Döviz PB", "DPB", 80, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Kolon_Ekle("T", 29, "Döviz BF", "DBF", 60, 60, "0", "##,##0.00#", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid2.X_Tasarim_Yukle()

        ' XGrid5 pairs each side with a count and a last date. a_cikis, a_cikissay and a_cikistar
        ' fill columns 2 to 4, and a_giris, a_girissay and a_giristar fill columns 5 to 7.
        XGrid5.X_Kolon_Ekle("T", 0, "Cari Kodu", "a_kod", 120, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid5.X_Kolon_Ekle("T", 1, "Cari Adı", "a_adi", 270, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid5.X_Kolon_Ekle("T", 2, "Satış/Alış İade Mik", "a_cikis", 150, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid5.X_Kolon_Ekle("T", 3, "Evrak(S/AI) Adet", "a_cikissay", 90, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid5.X_Kolon_Ekle("T", 4, "Son Evrak(S/AI) Tarih", "a_cikistar", 120, 100, "", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid5.X_Kolon_Ekle("T", 5, "Alış/Satış İade Mik", "a_giris", 120, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid5.X_Kolon_Ekle("T", 6, "Evrak(A/SI) Adet", "a_girissay", 90, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid5.X_Kolon_Ekle("T", 7, "Son Evrak(A/SI) Tarihi", "a_giristar", 120, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid5.X_Tasarim_Yukle()
        '
        DGV5.X_Kolon_Ekle("T", 0, "Stok_Id", "a_stokid", 70, 50, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        ' DGV5 holds the ids a_stokid and a_stokal, then code, name, unit and the three group
        ' fields a_grup1 to a_grup3, in columns 0 to 7.
        DGV5.X_Kolon_Ekle("T", 1, "Stok_Al", "a_stokal", 70, 50, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV5.X_Kolon_Ekle("T", 2, "Stok Kodu", "a_kod", 100, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV5.X_Kolon_Ekle("T", 3, "Stok Adı", "a_adi", 250, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV5.X_Kolon_Ekle("T", 4, "Birim", "a_birim", 100, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV5.X_Kolon_Ekle("T", 5, "Grup 1", "a_grup1", 100, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV5.X_Kolon_Ekle("T", 6, "Grup 2", "a_grup2", 100, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV5.X_Kolon_Ekle("T", 7, "Grup 3", "a_grup3", 100, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)

        ' XGrid8 has four columns: a_id, a_ack, a_tip and a_tur. None of them passes a numeric
        ' pattern.
        XGrid8.X_Kolon_Ekle("T", 0, "ID", "a_id", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid8.X_Kolon_Ekle("T", 1, "Dosya Açıklaması", "a_ack", 300, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid8.X_Kolon_Ekle("T", 2, "SQL/FTP", "a_tip", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid8.X_Kolon_Ekle("T", 3, "Tür", "a_tur", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid8.X_Tasarim_Yukle()

        ' grup1 and grup2 must be loaded before XGrid6 is built, because the two CBROO columns
        ' below take them as their item sources.
        SQL = ""
        ' The alias gives the group name the field name a_grup1, the same name as the XGrid6
        ' column that receives this table. The query has no ORDER BY, so rows come in whatever
        ' order the database returns.
        SQL = "SELECT a_id,a_adi as a_grup1"
        SQL &= " FROM " & KUL.tfrm & "stok_teknik_grup1"
        grup1 = SQL_TABLO(SQL, "T")

        SQL = ""
        ' Each feature row keeps its parent a_grup1 id, which ties a feature to its group.
        SQL = "SELECT a_id, a_adi as a_grup2 ,   a_grup1"
        SQL &= " FROM " & KUL.tfrm & "stok_teknik_grup2 "
        ' grup2 holds the features of all groups in one table, with no ORDER BY and no filter on
        ' a_grup1.
        grup2 = SQL_TABLO(SQL, "T")

        ' Columns 0 to 2 carry a_id, a_key and a_stok_id. Every XGrid6 column passes
        ' DataGridViewColumnSortMode.NotSortable, while the other grids' columns pass Automatic.
        XGrid6.X_Kolon_Ekle("T", 0, "@a_id", "a_id", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid6.X_Kolon_Ekle("T", 1, "@a_key", "a_key", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid6.X_Kolon_Ekle("T", 2, "@a_stok_id", "a_stok_id", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, fnt)
        ' The two CBROO columns take the grup1 and grup2 tables as an extra argument, which the
        ' "T" columns do not.
        XGrid6.X_Kolon_Ekle("CBROO", grup1, 3, "Grup Adı", "a_grup1", 80, 15, "0", "", 0, False, True, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid6.X_Kolon_Ekle("CBROO", grup2, 4, "Özellik", "a_grup2", 80, 15, "0", "", 0, False, True, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, fnt)
        ' Değeri reads field a_deger and, at width 200, is the widest XGrid6 column.
        XGrid6.X_Kolon_Ekle("T", 5, "Değeri", "a_deger", 200, 100, "", "", 0, False, True, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, fnt)
        ' Column S alone uses a red background with white text. The other XGrid6 columns use white
        ' and black.
        XGrid6.X_Kolon_Ekle("T", 6, "S", "S", 40, 40, "", "", 0, True, True, Color.Red, Color.White, DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid6.X_Tasarim_Yukle()
        ' The editor handler is attached only after X_Tasarim_Yukle, so it applies to the grid as
        ' finally laid out.
        AddHandler XGrid6.GridView1.ShownEditor, AddressOf XGrid6_GridView1_ShownEditor
        ' From here the DevExpress view GridView1 is set directly: the group panel is hidden, rows
        ' are 25 pixels high and selected rows turn light green.
        XGrid6.GridView1.OptionsView.ShowGroupPanel = False
        XGrid6.GridView1.RowHeight = 25
        XGrid6.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        ' Multi-select works on cells, not rows, so a selection can span parts of several feature
        ' rows.
        XGrid6.GridView1.OptionsSelection.MultiSelect = True
        XGrid6.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        XGrid6.Renk_Tayfi = True
        ' MenuItem28 of XGrid6 is disabled, and Filtre_Kapat is called last, after all the view
        ' options are set.
        XGrid6.MenuItem28.Enabled = False
        XGrid6.Filtre_Kapat()

        ' Each field gets a key, the next field and the previous field. Following the next links,
        ' the ring runs Tmetin3 to Tmetin12, then Tmetin22 down to Tmetin13, then back to Tmetin3.
        ' Adding or removing a field means relinking both neighbours.
        Tmetin3.Yukle2("Ozellik1", Tmetin4, Tmetin13, Color.Black, Color.WhiteSmoke, Color.Black, Color.White, 500, "", Me)
        Tmetin4.Yukle2("Ozellik2", Tmetin5, Tmetin3, Color.Black, Color.WhiteSmoke, Color.Black, Color.White, 500, "", Me)
        Tmetin5.Yukle2("Ozellik3", Tmetin6, Tmetin4, Color.Black, Color.WhiteSmoke, Color.Black, Color.White, 500, "", Me)
        Tmetin6.Yukle2("Ozellik4", Tmetin7, Tmetin5, Color.Black, Color.WhiteSmoke, Color.Black, Color.White, 500, "", Me)
        Tmetin7.Yukle2("Ozellik5", Tmetin8, Tmetin6, Color.Black, Color.WhiteSmoke, Color.Black, Color.White, 500, "", Me)
        Tmetin8.Yukle2("Ozellik6", Tmetin9, Tmetin7, Color.Black, Color.WhiteSmoke, Color.Black, Color.White, 500, "", Me)
        Tmetin9.Yukle2("Ozellik7", Tmetin10, Tmetin8, Color.Black, Color.WhiteSmoke, Color.Black, Color.White, 500, "", Me)
        Tmetin10.Yukle2("Ozellik8", Tmetin11, Tmetin9, Color.Black, Color.WhiteSmoke, Color.Black, Color.White, 500, "", Me)
        Tmetin11.Yukle2("Ozellik9", Tmetin12, Tmetin10, Color.Black, Color.WhiteSmoke, Color.Black, Color.White, 500, "", Me)
        ' Tmetin12's next field is Tmetin22, where the ring turns to the descending half.
        Tmetin12.Yukle2("Ozellik10", Tmetin22, Tmetin11, Color.Black, Color.WhiteSmoke, Color.Black, Color.White, 500, "", Me)
        Tmetin22.Yukle2("Ozellik11", Tmetin21, Tmetin12, Color.Black, Color.WhiteSmoke, Color.Black, Color.White, 500, "", Me)
        Tmetin21.Yukle2("Ozellik12", Tmetin20, Tmetin22, Color.Black, Color.WhiteSmoke, Color.Black, Color.White, 500, "", Me)
        Tmetin20.Yukle2("Ozellik13", Tmetin19, Tmetin21, Color.Black, Color.WhiteSmoke, Color.Black, Color.White, 500, "", Me)
        Tmetin19.Yukle2("Ozellik14", Tmetin18, Tmetin20, Color.Black, Color.WhiteSmoke, Color.Black, Color.White, 500, "", Me)
        Tmetin18.Yukle2("Ozellik15", Tmetin17, Tmetin19, Color.Black, Color.WhiteSmoke, Color.Black, Color.White, 500, "", Me)
        Tmetin17.Yukle2("Ozellik16", Tmetin16, Tmetin18, Color.Black, Color.WhiteSmoke, Color.Black, Color.White, 500, "", Me)
        Tmetin16.Yukle2("Ozellik17", Tmetin15, Tmetin17, Color.Black, Color.WhiteSmoke, Color.Black, Color.White, 500, "", Me)
        Tmetin15.Yukle2("Ozellik18", Tmetin14, Tmetin16, Color.Black, Color.WhiteSmoke, Color.Black, Color.White, 500, "", Me)
        Tmetin14.Yukle2("Ozellik19", Tmetin13, Tmetin15, Color.Black, Color.WhiteSmoke, Color.Black, Color.White, 500, "", Me)
        ' Tmetin13 closes the ring. Its next field is Tmetin3, so moving forward from the
        ' twentieth field returns to the first.
        Tmetin13.Yukle2("Ozellik20", Tmetin3, Tmetin14, Color.Black, Color.WhiteSmoke, Color.Black, Color.White, 500, "", Me)

        ' The first entry is the placeholder for choosing an action, and it is the default.
        ComboBox15.Items.Clear()
        ' LX_ISLEMSEC, LX_ALISBUL, LX_SATISBUL, LX_TUMGIRIS, LX_TUMCIKIS and LX_YAZDIR sit at
        ' indexes 0 to 5. Code that acts on the selected index depends on this order.
        ComboBox15.Items.Add(LX_ISLEMSEC)
        ComboBox15.Items.Add(LX_ALISBUL)
        ComboBox15.Items.Add(LX_SATISBUL)
        ComboBox15.Items.Add(LX_TUMGIRIS)
        ComboBox15.Items.Add(LX_TUMCIKIS)
        ComboBox15.Items.Add(LX_YAZDIR)
        ComboBox15.SelectedIndex = 0

        ' The blank first entry allows no item type to be chosen.
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("")
        ' ComboBox1 ends with twelve entries: the blank one at index 0 and XL_PAKET last at index
        ' 11. This method selects none of them.
        ComboBox1.Items.Add(XL_MALZEME)
        ComboBox1.Items.Add(XL_MAMUL)
        ComboBox1.Items.Add(XL_Y_MAMUL)
        ComboBox1.Items.Add(XL_HAMMADDE)
        ComboBox1.Items.Add(XL_HIZMET)
        ComboBox1.Items.Add(XL_INDIRIM)
        ComboBox1.Items.Add(XL_MASRAF)          '17012117
        ComboBox1.Items.Add(XL_DEPOZIT)         '26062019
        ComboBox1.Items.Add(XL_DEMIRBAS)        '26062019
        ComboBox1.Items.Add(XL_ESER)            '06012020BK
        ComboBox1.Items.Add(XL_PAKET)           '31012018

        ComboBox2.Items.Clear()
        ' ComboBox2 offers a blank entry and then A, B and C, at indexes 0 to 3. No entry is
        ' selected here.
        ComboBox2.Items.Add("")
        ComboBox2.Items.Add("A")
        ComboBox2.Items.Add("B")
        ComboBox2.Items.Add("C")

        ComboBox4.Items.Clear()
        ComboBox5.Items.Clear()
        ' ComboBox4 gets twenty-six entries, XL_Fiyat00 to XL_Fiyat25, so index n holds the
        ' XL_Fiyat name with n as two digits. Index 0 is XL_Fiyat00 and index 25 is XL_Fiyat25.
        ComboBox4.Items.Add(XL_Fiyat00)
        ComboBox4.Items.Add(XL_Fiyat01)
        ComboBox4.Items.Add(XL_Fiyat02)
        ComboBox4.Items.Add(XL_Fiyat03)
        ComboBox4.Items.Add(XL_Fiyat04)
        ComboBox4.Items.Add(XL_Fiyat05)
        ComboBox4.Items.Add(XL_Fiyat06)
        ComboBox4.Items.Add(XL_Fiyat07)
        ComboBox4.Items.Add(XL_Fiyat08)
        ComboBox4.Items.Add(XL_Fiyat09)
        ComboBox4.Items.Add(XL_Fiyat10)
        ComboBox4.Items.Add(XL_Fiyat11)
        ComboBox4.Items.Add(XL_Fiyat12)
        ComboBox4.Items.Add(XL_Fiyat13)
        ComboBox4.Items.Add(XL_Fiyat14)
        ComboBox4.Items.Add(XL_Fiyat15)
        ComboBox4.Items.Add(XL_Fiyat16)
        ComboBox4.Items.Add(XL_Fiyat17)
        ComboBox4.Items.Add(XL_Fiyat18)
        ComboBox4.Items.Add(XL_Fiyat19)
        ComboBox4.Items.Add(XL_Fiyat20)
        ComboBox4.Items.Add(XL_Fiyat21)
        ComboBox4.Items.Add(XL_Fiyat22)
        ComboBox4.Items.Add(XL_Fiyat23)
        ComboBox4.Items.Add(XL_Fiyat24)
        ComboBox4.Items.Add(XL_Fiyat25)
        ' Index 0 selects XL_Fiyat00.
        ComboBox4.SelectedIndex = 0

        ' ComboBox5 receives the same twenty-six entries in the same order, so an index names the
        ' same price in both lists.
        ComboBox5.Items.Add(XL_Fiyat00)
        ComboBox5.Items.Add(XL_Fiyat01)
        ComboBox5.Items.Add(XL_Fiyat02)
        ComboBox5.Items.Add(XL_Fiyat03)
        ComboBox5.Items.Add(XL_Fiyat04)
        ComboBox5.Items.Add(XL_Fiyat05)
        ComboBox5.Items.Add(XL_Fiyat06)
        ComboBox5.Items.Add(XL_Fiyat07)
        ComboBox5.Items.Add(XL_Fiyat08)
        ComboBox5.Items.Add(XL_Fiyat09)
        ComboBox5.Items.Add(XL_Fiyat10)
        ComboBox5.Items.Add(XL_Fiyat11)
        ComboBox5.Items.Add(XL_Fiyat12)
        ComboBox5.Items.Add(XL_Fiyat13)
        ComboBox5.Items.Add(XL_Fiyat14)
        ComboBox5.Items.Add(XL_Fiyat15)
        ComboBox5.Items.Add(XL_Fiyat16)
        ComboBox5.Items.Add(XL_Fiyat17)
        ComboBox5.Items.Add(XL_Fiyat18)
        ComboBox5.Items.Add(XL_Fiyat19)
        ComboBox5.Items.Add(XL_Fiyat20)
        ComboBox5.Items.Add(XL_Fiyat21)
        ComboBox5.Items.Add(XL_Fiyat22)
        ComboBox5.Items.Add(XL_Fiyat23)
        ComboBox5.Items.Add(XL_Fiyat24)
        ComboBox5.Items.Add(XL_Fiyat25)
        ' The two price lists start on different entries: ComboBox4 on the first price and
        ' ComboBox5 on the second.
        ComboBox5.SelectedIndex = 1

        ' All four barcode-type lists carry the same twelve entries. The blank first entry allows
        ' no type to be chosen.
        C_BARKOD.Items.Clear()
        C_BARKOD.Items.Add("")
        C_BARKOD.Items.Add("EAN8")
        C_BARKOD.Items.Add("EAN13")
        C_BARKOD.Items.Add("EAN14")
        C_BARKOD.Items.Add("TERAZİ")
        C_BARKOD.Items.Add("ADETLİ")
        C_BARKOD.Items.Add("CODE39")
        C_BARKOD.Items.Add("CODE128")
        C_BARKOD.Items.Add("UPC E")
        C_BARKOD.Items.Add("UPC A")
        C_BARKOD.Items.Add("INT2of5")
        C_BARKOD.Items.Add("PLU")
        ' A type has the same index in all four lists: 0 is blank, 1 is EAN8, 4 is TERAZİ and 11
        ' is PLU. None of the four gets a SelectedIndex here.
        C_BARKOD1BRM.Items.Clear()
        C_BARKOD1BRM.Items.Add("")
        C_BARKOD1BRM.Items.Add("EAN8")
        C_BARKOD1BRM.Items.Add("EAN13")
        C_BARKOD1BRM.Items.Add("EAN14")
        C_BARKOD1BRM.Items.Add("TERAZİ")
        C_BARKOD1BRM.Items.Add("ADETLİ")
        C_BARKOD1BRM.Items.Add("CODE39")
        C_BARKOD1BRM.Items.Add("CODE128")
        C_BARKOD1BRM.Items.Add("UPC E")
        C_BARKOD1BRM.Items.Add("UPC A")
        C_BARKOD1BRM.Items.Add("INT2of5")
        C_BARKOD1BRM.Items.Add("PLU")

        C_BARKOD2BRM.Items.Clear()
        C_BARKOD2BRM.Items.Add("")
        C_BARKOD2BRM.Items.Add("EAN8")
        C_BARKOD2BRM.Items.Add("EAN13")
        C_BARKOD2BRM.Items.Add("EAN14")
        C_BARKOD2BRM.Items.Add("TERAZİ")
        C_BARKOD2BRM.Items.Add("ADETLİ")
        C_BARKOD2BRM.Items.Add("CODE39")
        C_BARKOD2BRM.Items.Add("CODE128")
        C_BARKOD2BRM.Items.Add("UPC E")
        C_BARKOD2BRM.Items.Add("UPC A")
        C_BARKOD2BRM.Items.Add("INT2of5")
        C_BARKOD2BRM.Items.Add("PLU")

        ComboBox28.Items.Clear()
        ComboBox28.Items.Add("")
        ComboBox28.Items.Add("EAN8")
        ComboBox28.Items.Add("EAN13")
        ComboBox28.Items.Add("EAN14")
        ComboBox28.Items.Add("TERAZİ")
        ComboBox28.Items.Add("ADETLİ")
        ComboBox28.Items.Add("CODE39")
        ComboBox28.Items.Add("CODE128")
        ComboBox28.Items.Add("UPC E")
        ComboBox28.Items.Add("UPC A")
        ComboBox28.Items.Add("INT2of5")
        ComboBox28.Items.Add("PLU")

        ambar_getir()

        ' tur_doldur receives ComboBox3 as its target and runs after ambar_getir, before the
        ' currency lists are filled.
        tur_doldur(ComboBox3)

        'Döviz Tablosundan Doviz Setlerini Dolduruluyor.
        SQL = ""
        SQL = "SELECT  a_id, a_kod"
        SQL &= " FROM tbl_doviz"
        SQL &= " ORDER BY a_id"
        ' Currencies come from tbl_doviz through B_SQL, without the company prefix KUL.tfrm. Every
        ' company therefore sees the same list, ordered by id.
        para = SQL_TABLO_2005(B_SQL, SQL, "T")

        ' The same currency table fills every currency list, so they all offer identical entries
        ' in the same order.
        DOVIZ_DOLDUR(para, ComboBox6)
        DOVIZ_DOLDUR(para, ComboBox7)
        DOVIZ_DOLDUR(para, ComboBox8)
        DOVIZ_DOLDUR(para, ComboBox9)
        DOVIZ_DOLDUR(para, ComboBox10)
        DOVIZ_DOLDUR(para, ComboBox11)
        DOVIZ_DOLDUR(para, ComboBox12)
        DOVIZ_DOLDUR(para, ComboBox13)
        DOVIZ_DOLDUR(para, ComboBox22)
        DOVIZ_DOLDUR(para, ComboBox23)
        DOVIZ_DOLDUR(para, ComboBox24)
        DOVIZ_DOLDUR(para, ComboBox25)


        ' CB_DipDov also takes the para table, so it offers the same currencies as the twelve
        ' numbered lists above.
        DOVIZ_DOLDUR(para, CB_DipDov)

        depo_doldur(ComboBox14)
        ' The date range covers the whole current year in day.month.year form, from 1 January to
        ' 31 December of the year TTAR.SENE returns.
        TextBox61.Text = "01.01." & TTAR.SENE(TTAR.TARIH)
        TextBox62.Text = "31.12." & TTAR.SENE(TTAR.TARIH)

        ' temizle runs before ComboBox18, ComboBox19, ComboBox21, ComboBox27 and ComboBox29 are
        ' cleared below. Those lists end up as set further down, not as temizle leaves them.
        temizle()

        ComboBox18.Items.Clear()
        ComboBox19.Items.Clear()

        SQL = ""
        ' Only a_adi is read, so ComboBox18 holds brand names, not ids, sorted by name after the
        ' blank entry.
        SQL = "Select a_adi "
        SQL &= " From " & KUL.tfrm & "marka"
        SQL &= " Order By a_adi"
        T = SQL_TABLO(SQL, "T")

        ' The blank first entry allows a stock item to have no brand.
        ComboBox18.Items.Add("")
        ' Zrow runs from 0 to Rows.Count - 1. With no brand rows the loop body never runs, and
        ' ComboBox18 keeps only the blank entry.
        For Zrow = 0 To T.Rows.Count - 1
            ComboBox18.Items.Add(NULA(T, Zrow, "a_adi"))
        Next

        Dim dtStokBoyGrup As DataTable = New DataTable
        SQL = "Select a_id, a_adi "
        SQL &= " From " & KUL.tfrm & "stokboyutgrup"
        SQL &= " Order By a_adi"
        ' The blank row (0, " ") is added by position, so the query must return exactly a_id then
        ' a_adi. Because it is appended after the sorted rows, the blank entry appears last in the
        ' list.
        dtStokBoyGrup = SQL_TABLO(SQL, "T", True, True, True)
        dtStokBoyGrup.Rows.Add(0, " ")
        '
        B_BOYGRUP.ValueMember = "a_id"
        B_BOYGRUP.DisplayMember = "a_adi"
        B_BOYGRUP.DataSource = dtStokBoyGrup
        ' ValueMember is a_id, so SelectedValue 0 picks the row whose a_id is 0, which is the
        ' blank row added above.
        B_BOYGRUP.SelectedValue = 0
        '
        ComboBox21.Items.Clear()
        ' New cards default to active.
        ComboBox21.Items.Add(XL_Aktif)
        ' XL_Aktif sits at index 0 and XL_Pasif at index 1.
        ComboBox21.Items.Add(XL_Pasif)
        ComboBox21.SelectedIndex = 0

        ComboBox27.Items.Clear()
        ' A blank entry is first and is the default, so neither D nor H is preselected.
        ComboBox27.Items.Add("")      '22072016 BK
        ComboBox27.Items.Add("D")
        ComboBox27.Items.Add("H")
        ComboBox27.SelectedIndex = 0    '22072016 BK

        ComboBox29.Items.Clear()
        ' A blank entry is first and is the default.
        ComboBox29.Items.Add("")      '08022017
        ' ComboBox29 offers blank, H and E at indexes 0 to 2.
        ComboBox29.Items.Add("H")
        ComboBox29.Items.Add("E")
        ComboBox29.SelectedIndex = 0

        If Parametre(-1, "058") = XL_Evet Then '<--Eticaret modülü aktifse
            Dim EtUr As New ETICARET
            ' A new ETICARET object is created just for this call. alanad_Bul receives the six
            ' check boxes CheckBox6 to CheckBox11, in that order.
            EtUr.alanad_Bul(CheckBox6, CheckBox7, CheckBox8, CheckBox9, CheckBox10, CheckBox11)
            ' ComboBox26 is cleared and filled only inside this branch. When the branch is
            ' skipped, it keeps its designer items and selection.
            ComboBox26.Items.Clear()
            ComboBox26.Items.Add("Vitrin1")
            ComboBox26.Items.Add("Vitrin2")
            ComboBox26.Items.Add("Vitrin3")
            ComboBox26.Items.Add("Vitrin4")
            ' Vitrin1 to Vitrin4 sit at indexes 0 to 3, and Vitrin1 is selected.
            ComboBox26.SelectedIndex = 0
        End If
        ' Runs after every list above is filled and before KKON is set.
        Lisan_Yukle("T-SET", Me)
        ' KKON.Text is set after Lisan_Yukle, so whatever that call writes into KKON.Text is
        ' replaced by X_YENI_KAYIT.
        KKON.Text = X_YENI_KAYIT

        'Giriş Yapan Kullanıcının giriş yaptığı Tab Varsa onu göster davranışı için
        Dim SK_T1 As Kul_Param
        SK_T1 = New Kul_Param
        ' The stored number is used twice: as the suffix of the page name checked in
        ' DTStokAlanYetki ("TabPage" & n) and as the position in TabPages. So the permission check
        ' only guards the page that opens when TabPageN sits at index N.
        If SK_T1.Bul(Val(KUL.KOD), "SK_T1_Sira") = True Then
            Try
                Dim ds() As DataRow
                ' For a stored a_6ideger of 3, the filter reads a_tabkod ='TabPage3', and the page
                ' selected below is TabPages.Item(3), the fourth page by index.
                Dim Expr1 As String = "a_tabkod ='TabPage" & SK_T1.Veri.a_6ideger & "'"
                ds = DTStokAlanYetki.Select(Expr1)
                ' If no permission row matches, ds(0) throws and the Catch sets TabAdi to 0. The
                ' same happens when a_yetki cannot be compared or the stored index is out of
                ' range. Any value other than "E" keeps the default tab.
                If ds(0).Item("a_yetki") = "E" Then
                    TabControl1.SelectedTabPage = TabControl1.TabPages.Item(SK_T1.Veri.a_6ideger)
                    ' TabAdi keeps the index of the restored page. When Bul returns False, neither
                    ' TabAdi nor the selected page is changed here.
                    TabAdi = SK_T1.Veri.a_6ideger
                End If
            Catch ex As Exception
                ' Any failure in the permission lookup or in selecting the page leaves TabAdi at
                ' 0.
                TabAdi = 0
            End Try
        End If
        ' The same Kul_Param object is reused. This lookup reads the string value a_4sdeger
        ' instead of the number used for the tab.
        If SK_T1.Bul(Val(KUL.KOD), "SK_B1_Barkod") = True Then
            ' TextBox42 receives the saved string as it is, with no check on its content.
            TextBox42.Text = SK_T1.Veri.a_4sdeger
        End If

        Dim dtKul As Data.DataTable
        dtKul = New Data.DataTable
        SQL = ""
        ' tbl_userfrm is read through B_SQL without a company prefix, like tbl_doviz, and is
        ' filtered to the current user and company.
        SQL = "SELECT a_userid, a_firma, a_degdevir"
        SQL &= " FROM tbl_userfrm"
        ' Val turns the user and company codes into numbers before they go into the SQL text. A
        ' non-numeric code becomes 0 rather than text inside the query.
        SQL &= " WHERE (a_userid = " & Val(KUL.KOD) & ") AND (a_firma = " & Val(KUL.FIRMA) & ")"
        ' This SQL_TABLO call takes B_SQL as its first argument, matching the connection used for
        ' tbl_doviz.
        dtKul = SQL_TABLO(B_SQL, SQL, "T")
        ' TextBox74 is editable only when this user has a_degdevir set to XL_Evet for the current
        ' company. Every other value disables it.
        If NULA(dtKul, 0, "a_degdevir") = XL_Evet Then
            TextBox74.Enabled = True
        Else
            TextBox74.Enabled = False
        End If
        'Faaliyet Yazar - Yayinci ise
        If KUL.PRM_Faliyet = Sozlukde_Bul("Kitap Kırtasiye", L_LISAN) Then
            PNL_YazarYayin.Visible = True
        End If

        ' Quantities in Tsayi6 show up to five decimals.
        Tsayi6.FORMATI = "##,###.#####"

        ' Val of an empty or non-numeric parameter is 0, so PNL_Grup7 appears only when parameter
        ' 104 holds a non-zero number.
        If Not Val(Parametre(-1, "104")) = 0 Then
            PNL_Grup7.Visible = True
        End If


        ' Production is bound as a value of 1 for yes and 0 for no, so the stored value is numeric
        ' rather than the displayed text.
        Dim dtUretim As Data.DataTable
        dtUretim = New Data.DataTable
        dtUretim.Columns.Add("a_id", GetType(Integer))
        dtUretim.Columns.Add("a_adi", GetType(String))
        ' The rows put XL_Evet (value 1) first and XL_Hayir (value 0) second, so a stored value of
        ' 0 shows as XL_Hayir.
        dtUretim.Rows.Add(1, XL_Evet)
        dtUretim.Rows.Add(0, XL_Hayir)
        ' The members are set before DataSource, as with B_BOYGRUP above.
        CB_Uretim.DisplayMember = "a_adi"
        CB_Uretim.ValueMember = "a_id"
        CB_Uretim.DataSource = dtUretim
    End Sub

End Class
