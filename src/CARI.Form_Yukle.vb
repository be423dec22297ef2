' Prepares the current-account card form when it loads. Unless the form's Tag says to skip, it
' first hides pages and controls for one license package and for users without a menu right. It
' then defines the columns of every grid on the form, builds the in-memory tables behind the
' contact, special-day, bank and call-log grids, and fills the lookup combos from database queries
' and from Parametre(-1, code) settings. After the controls exist, it reorders the tab pages by
' the user's saved order, applies per-tab visibility rules from genel.DTCariAlanYetki and selects
' the user's preferred starting page. It ends by calling BOSALT, focusing Tmetin2 and, when
' ekleGelsin is set, clicking S_Ekle.
Imports eyaz
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports eyaz.eyazdll4
Imports DevExpress.XtraCharts

Partial Public Class CARI
    Inherits System.Windows.Forms.Form

    Sub CARI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A caller that sets Tag to "YAPMA" before the form loads skips all setup below, so no
        ' grid columns, table columns or combo items are created. Any other Tag value, including
        ' Nothing, runs the full load.
        If Me.Tag = "YAPMA" Then Exit Sub
        ' sql is reused for every query in this handler and reset before each one. STS is the loop
        ' index for copying countries further down.
        Dim sql As String = "" : Dim STS As Integer = 0

        Dim tbl_doviz As New DataTable
        Dim tbl_ulke As DataTable = New DataTable
        Dim DTS As New DataTable
        Dim tbl_ulke_arama As DataTable = New DataTable

        ' Declared Long but later reused only to hold the preset index for ComboBox5, taken from
        ' parameter "064".
        Dim minid As Long = 0

        ' The package test is an exact string comparison, including the leading space, so any
        ' other package string leaves every page and control below visible. Later tab-rule code
        ' can make some of these pages visible again, because it sets PageVisible for each page it
        ' visits.
        If genel.FirmaLisansBil.LicensePackageInfo = " 3  (*) T-Set ML Mini" Then
            TabPage5.PageVisible = False
            TabPage17.PageVisible = False
            TabPage7.PageVisible = False
            TabPage6.PageVisible = False
            TabPage10.PageVisible = False
            TabPage11.PageVisible = False
            TabPage13.PageVisible = False
            TabPage16.PageVisible = False
            CheckBox12.Visible = False
            CheckBox13.Visible = False

            ComboBox8.Visible = False
            ComboBox9.Visible = False

            Label129.Visible = False
            Tsayi3.Visible = False
            Label76.Visible = False
            TextBox63.Visible = False
            Label102.Visible = False
            Label101.Visible = False

            TNsayi1.Visible = False
            TNsayi2.Visible = False
            ComboBox13.Visible = False
            ComboBox14.Visible = False
        End If
        ' Val turns the user code in KUL.KOD into a number before the menu-right check. A user who
        ' is not authorised for "MenuItem9" loses TabPage18. This result can also be replaced
        ' later by the DTCariAlanYetki loop.
        If genel.Menuye_Yetkili_mi("MenuItem9", Val(KUL.KOD)) = False Then TabPage18.PageVisible = False

        ' This bold font is shared by the column definitions of XGrid1, XGrid5, XGrid6 and XGrid7.
        Dim F As New Font("Arial", 10, FontStyle.Bold)

        ' Defines the main account list with indexes 0 to 44. Each call passes a kind code, a
        ' position, a caption, the field name the column binds to, two size numbers, a null text
        ' and a display format. The amount columns use the "##,###.#0" format with 4 as the
        ' following argument. Many address, contact and group columns are given a size of 5, so
        ' they start almost collapsed but can still be widened.
        XGrid1.X_Kolon_Ekle("T", 0, "Cari Kodu", "a_kod", 120, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 1, "Cari Adı", "a_adi", 270, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 2, "Bakiyesi", "a_bakiye", 150, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 3, "(B/A)", "a_bakiyetur", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 4, "Cep Telefonu", "a_fgsm", 120, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 5, "Telefonu", "a_ftel", 120, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 6, "Cari Id", "a_id", 5, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 7, "Barkodu", "a_barkod", 120, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 8, "Alternatif Adı", "a_aadi", 270, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 9, "İlgili Kişi", "a_ilgili", 270, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 10, "Risk Limiti", "a_risklim", 20, 120, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 11, "Ünvan (1)", "a_unvan1", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 12, "Ünvan (2)", "a_unvan2", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 13, "Fat.Adres(1)", "a_fadres1", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 14, "Fat.Adres(2)", "a_fadres2", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 15, "Fat.Adres(3)", "a_fadres3", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)

        XGrid1.X_Kolon_Ekle("T", 16, "İş.Fax", "a_ffax", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 17, "İş Şehir", "a_fsehir", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 18, "İş Mail", "a_femail", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 19, "İş Web", "a_fweb", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 20, "Sevk.Adres(1)", "a_sadres1", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 21, "Sevk.Adres(2)", "a_sadres2", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 22, "Sevk.Adres(3)", "a_sadres3", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 23, "S.Tel", "a_stel", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 24, "S.Fax", "a_sfax", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 25, "S.Gsm", "a_sgsm", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 26, "S.Şehir", "a_ssehir", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 27, "S.Mail", "a_semail", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 28, "S.Web", "a_sweb", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 29, "Vergi No", "a_vn", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 30, "Vergi Dairesi", "a_vd", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 31, "Hesap Türü", "a_htur", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 32, "Hesap Grubu", "a_hgrp", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 33, "Alacak Bakiye", "a_abakiye", 20, 120, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 34, "Borç Bakiye", "a_bbakiye", 20, 120, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)

        XGrid1.X_Kolon_Ekle("T", 35, "Grup (1)", "a_grup1", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 36, "Grup (2)", "a_grup2", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 37, "Grup (3)", "a_grup3", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 38, "Öz.Grup (1)", "a_ogrup1", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 39, "Öz.Grup (2)", "a_ogrup2", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 40, "Öz.Grup (3)", "a_ogrup3", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 41, "Öz.Grup (4)", "a_ogrup4", 5, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 42, "Alacaklar Hesabı", "a_hpidadi", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 43, "Borçlar Hesabı", "a_hpidsatadi", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 44, "T.C. Kimlik No", "a_TCNO", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        ' Called once, after all columns of XGrid1 have been added. The same add-then-finish order
        ' is repeated for every XGrid and DG grid below, so any new column must be added before
        ' the matching X_Tasarim_Yukle call.
        XGrid1.X_Tasarim_Yukle()

        ' renklendir is a form-level value read from parameter "041". Nothing in this handler
        ' reads it; it is stored for other code of the form.
        renklendir = Parametre(-1, "041")
        ' XGrid5 lists stock movement per item: quantities and last dates for sales, sales
        ' returns, purchases and purchase returns. The date columns use the "dd.MM.yyyy" format.
        XGrid5.X_Kolon_Ekle("T", 0, "Stok Kodu", "a_kod", 120, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid5.X_Kolon_Ekle("T", 1, "Stok Adı", "a_adi", 270, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid5.X_Kolon_Ekle("T", 2, "Satış Mik", "a_satis", 150, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid5.X_Kolon_Ekle("T", 3, "Son Satış Tarih", "a_satistar", 120, 100, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid5.X_Kolon_Ekle("T", 4, "Satış İade Mik", "a_isatis", 90, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid5.X_Kolon_Ekle("T", 5, "Son Satış İade Tarih", "a_isatistar", 120, 100, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid5.X_Kolon_Ekle("T", 6, "Alış Mik", "a_alis", 150, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid5.X_Kolon_Ekle("T", 7, "Son Alış Tarih", "a_alistar", 120, 100, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid5.X_Kolon_Ekle("T", 8, "Alış İade Mik", "a_ialis", 90, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid5.X_Kolon_Ekle("T", 9, "Son Alış İade Tarih", "a_ialistar", 120, 100, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        ' The group, author and publisher columns pass False where the other columns pass True, so
        ' they are set up differently from the movement columns above.
        XGrid5.X_Kolon_Ekle("T", 1, "Grup1", "a_grup1", 70, 70, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid5.X_Kolon_Ekle("T", 1, "Grup2", "a_grup2", 70, 70, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid5.X_Kolon_Ekle("T", 1, "Grup3", "a_grup3", 70, 70, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid5.X_Kolon_Ekle("T", 1, "Grup4", "a_grup4", 70, 70, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid5.X_Kolon_Ekle("T", 1, "Grup5", "a_grup5", 70, 70, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid5.X_Kolon_Ekle("T", 1, "Grup6", "a_grup6", 70, 70, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)

        XGrid5.X_Kolon_Ekle("T", 1, "Yazar", "a_yazar", 70, 70, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid5.X_Kolon_Ekle("T", 1, "YayınEvi", "a_yayin", 70, 70, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)

        XGrid5.X_Tasarim_Yukle()
        ' When parameter "053" is exactly "1", the side panel opens at width 275 and S_LBul is
        ' clicked at once. Any other value, including an empty one, leaves the panel collapsed at
        ' 25.
        If Parametre(-1, "053") = "1" Then
            Panel8.Width = 275
            S_LBul.PerformClick()
        Else
            Panel8.Width = 25
        End If
        ' Ozellik_Yukle runs before the combos and grids are filled, and Lisan_Yukle runs much
        ' later with the same "T-SET" key and form.
        Ozellik_Yukle("T-SET", Me)
        doviz_yukle()
        ' The branch combo is filled for the current user's numeric code, together with
        ' CB_IS_SUBE.
        genel.CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)

        sql = ""
        sql = "SELECT  a_id, a_kod"
        sql &= " FROM tbl_doviz"
        sql &= " ORDER BY a_id"
        ' The currency table is queried once and bound to both the credit and the debit currency
        ' combos, using a_id as the value and a_kod as the text. Both combos therefore list the
        ' same currencies in a_id order.
        tbl_doviz = eyaz.eyazdll4.SQL_TABLO(sql)
        LCD_doldur(tbl_doviz, "a_id", "a_kod", CB_DAlacak)
        LCD_doldur(tbl_doviz, "a_id", "a_kod", CB_DBorc)

        ' Both price combos get the same 26 price labels, XL_Fiyat00 through XL_Fiyat25, in the
        ' same order, so an index means the same price in either combo.
        ComboBox8.Items.Add(XL_Fiyat00)
        ComboBox8.Items.Add(XL_Fiyat01)
        ComboBox8.Items.Add(XL_Fiyat02)
        ComboBox8.Items.Add(XL_Fiyat03)
        ComboBox8.Items.Add(XL_Fiyat04)
        ComboBox8.Items.Add(XL_Fiyat05)
        ComboBox8.Items.Add(XL_Fiyat06)
        ComboBox8.Items.Add(XL_Fiyat07)
        ComboBox8.Items.Add(XL_Fiyat08)
        ComboBox8.Items.Add(XL_Fiyat09)
        ComboBox8.Items.Add(XL_Fiyat10)
        ComboBox8.Items.Add(XL_Fiyat11)
        ComboBox8.Items.Add(XL_Fiyat12)
        ComboBox8.Items.Add(XL_Fiyat13)
        ComboBox8.Items.Add(XL_Fiyat14)
        ComboBox8.Items.Add(XL_Fiyat15)
        ComboBox8.Items.Add(XL_Fiyat16)
        ComboBox8.Items.Add(XL_Fiyat17)
        ComboBox8.Items.Add(XL_Fiyat18)
        ComboBox8.Items.Add(XL_Fiyat19)
        ComboBox8.Items.Add(XL_Fiyat20)
        ComboBox8.Items.Add(XL_Fiyat21)
        ComboBox8.Items.Add(XL_Fiyat22)
        ComboBox8.Items.Add(XL_Fiyat23)
        ComboBox8.Items.Add(XL_Fiyat24)
        ComboBox8.Items.Add(XL_Fiyat25)
        ' The first price combo defaults to index 0 (XL_Fiyat00), while the second one below
        ' defaults to index 1 (XL_Fiyat01).
        ComboBox8.SelectedIndex = 0

        ComboBox9.Items.Add(XL_Fiyat00)
        ComboBox9.Items.Add(XL_Fiyat01)
        ComboBox9.Items.Add(XL_Fiyat02)
        ComboBox9.Items.Add(XL_Fiyat03)
        ComboBox9.Items.Add(XL_Fiyat04)
        ComboBox9.Items.Add(XL_Fiyat05)
        ComboBox9.Items.Add(XL_Fiyat06)
        ComboBox9.Items.Add(XL_Fiyat07)
        ComboBox9.Items.Add(XL_Fiyat08)
        ComboBox9.Items.Add(XL_Fiyat09)
        ComboBox9.Items.Add(XL_Fiyat10)
        ComboBox9.Items.Add(XL_Fiyat11)
        ComboBox9.Items.Add(XL_Fiyat12)
        ComboBox9.Items.Add(XL_Fiyat13)
        ComboBox9.Items.Add(XL_Fiyat14)
        ComboBox9.Items.Add(XL_Fiyat15)
        ComboBox9.Items.Add(XL_Fiyat16)
        ComboBox9.Items.Add(XL_Fiyat17)
        ComboBox9.Items.Add(XL_Fiyat18)
        ComboBox9.Items.Add(XL_Fiyat19)
        ComboBox9.Items.Add(XL_Fiyat20)
        ComboBox9.Items.Add(XL_Fiyat21)
        ComboBox9.Items.Add(XL_Fiyat22)
        ComboBox9.Items.Add(XL_Fiyat23)
        ComboBox9.Items.Add(XL_Fiyat24)
        ComboBox9.Items.Add(XL_Fiyat25)
        ComboBox9.SelectedIndex = 1

        ' Each price combo is enabled only if its checkbox is ticked at load time. Here the
        ' checkbox states come from the designer, or from Ozellik_Yukle if it changed them.
        ComboBox8.Enabled = CheckBox12.Checked
        ComboBox9.Enabled = CheckBox13.Checked

        ' The filter combo holds all, active and passive, in that order, at indexes 0, 1 and 2.
        ComboBox5.Items.Add(XL_Tumu) : ComboBox5.Items.Add(XL_Aktif) : ComboBox5.Items.Add(XL_Pasif)
        ' Val gives 0 for empty or non-numeric text, and the Double is rounded when it is stored
        ' in the Long. For example, "2" selects passive, "2.6" rounds to 3 and "7" is out of
        ' range, so both fall back to 0, which selects all. Negative values also fall back to 0.
        minid = Val(Parametre(-1, "064"))
        If minid > 2 Or minid < 0 Then minid = 0
        ComboBox5.SelectedIndex = minid

        ' The date range starts as the first and last day of the current year, written in
        ' day.month.year text with dots.
        TbTarih1.TextBox1.Text = ("01.01." & Now.Year)
        TbTarih2.TextBox1.Text = ("31.12." & Now.Year)

        DGV1_ILKLE()
        DGV5_ILKLE()

        ' Places the form at the top-left corner of its container.
        Me.Location = New Point(0, 0)

        ' DGV6 holds up to four levels per account. Each level has a narrow id column (a_g1 to
        ' a_g4) whose visibility flag is False, followed by a visible name column with a "Basamak"
        ' caption.
        Dim FFn As New Font("Arial", 8, FontStyle.Regular)
        DGV6.X_Kolon_Ekle("T", 0, "Cari_Id", "a_cid", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FFn)
        DGV6.X_Kolon_Ekle("T", 1, "Sıra", "a_sira", 50, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FFn)
        DGV6.X_Kolon_Ekle("T", 2, "a_g1", "a_g1", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FFn)
        DGV6.X_Kolon_Ekle("T", 3, "Basamak 1", "a_g1ad", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FFn)
        DGV6.X_Kolon_Ekle("T", 4, "a_g2", "a_g2", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FFn)
        DGV6.X_Kolon_Ekle("T", 5, "Basamak 2", "a_g2ad", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FFn)
        DGV6.X_Kolon_Ekle("T", 6, "a_g3", "a_g3", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FFn)
        DGV6.X_Kolon_Ekle("T", 7, "Basamak 3", "a_g3ad", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FFn)
        DGV6.X_Kolon_Ekle("T", 8, "a_g4", "a_g4", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FFn)
        DGV6.X_Kolon_Ekle("T", 9, "Basamak 4", "a_g4ad", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FFn)


        ' DGV3, the document list, is built through an IZGARA2 helper instead of the X_Kolon_Ekle
        ' method. Its calls take the grid as the first argument and have one size number instead
        ' of two.
        Dim IZGA As New IZGARA2
        Dim FFF As New Font("Arial", 8, FontStyle.Regular)

        IZGA.Kolon_Ekle(DGV3, "T", 0, "Türü", "a_rtur", 70, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FFF)
        IZGA.Kolon_Ekle(DGV3, "T", 1, "Sahibi", "a_rid", 70, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FFF)
        IZGA.Kolon_Ekle(DGV3, "T", 2, "Id", "a_id", 80, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FFF)
        IZGA.Kolon_Ekle(DGV3, "T", 3, "GrupId", "a_gid", 60, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FFF)
        IZGA.Kolon_Ekle(DGV3, "T", 4, "Grup Adı", "a_gadi", 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FFF)
        IZGA.Kolon_Ekle(DGV3, "T", 5, "Döküman Nosu", "a_no", 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FFF)
        IZGA.Kolon_Ekle(DGV3, "T", 6, "Tarihi", "a_tarih", 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FFF)
        IZGA.Kolon_Ekle(DGV3, "T", 7, "Döküman Adı", "a_adi", 180, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FFF)
        IZGA.Kolon_Ekle(DGV3, "T", 8, "Açiklaması", "a_ack", 180, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FFF)
        IZGA.Kolon_Ekle(DGV3, "T", 9, "Asıl Dosya", "a_i_dosya", 180, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FFF)
        IZGA.Kolon_Ekle(DGV3, "T", 10, "Arşiv Kopyası", "a_s_dosya", 180, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FFF)

        ' Runs after all eleven DGV3 columns exist, under the key "DGV3". Adding a DGV3 column
        ' after this call would take it out of the order this call works on.
        eyazdll4.KOLON_OKU("DGV3", DGV3, Me)
        islem_yukle()
        ' The account table name is built from the company table prefix in KUL.tfrm. The
        ' special-day query below uses the same prefix, and the order-type query uses KUL.tper.
        TABLO = KUL.tfrm & "cari"
        personel_yukle(ComboBox6)

        ' These Columns.Add calls run on form-level tables, and DataTable throws if a column name
        ' already exists. This handler therefore must run only once per form instance, on tables
        ' that have no columns yet. The same applies to tbl_ozelgun, tbl_banka and tbl_gorusme.
        tbl_eleman.Columns.Add("a_adi", GetType(System.String))
        tbl_eleman.Columns.Add("a_gorevi", GetType(System.String))
        tbl_eleman.Columns.Add("a_birim", GetType(System.String))
        tbl_eleman.Columns.Add("a_tel1", GetType(System.String))
        tbl_eleman.Columns.Add("a_tel2", GetType(System.String))
        tbl_eleman.Columns.Add("a_email", GetType(System.String))
        ' DataTable enforces MaxLength when a value is set, so typing a contact name longer than
        ' 30 characters raises an error instead of being cut short.
        tbl_eleman.Columns.Item("a_adi").MaxLength = 30
        tbl_eleman.Columns.Item("a_gorevi").MaxLength = 50
        tbl_eleman.Columns.Item("a_birim").MaxLength = 50
        tbl_eleman.Columns.Item("a_tel1").MaxLength = 20
        tbl_eleman.Columns.Item("a_tel2").MaxLength = 20
        tbl_eleman.Columns.Item("a_email").MaxLength = 50

        Dim ff As New Font("Arial", 8, FontStyle.Regular)
        ' The field names of DG1 match the tbl_eleman columns created above, one column each, in
        ' the same order.
        DG1.X_Kolon_Ekle("T", 0, "Adı", "a_adi", 150, 150, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ff)
        DG1.X_Kolon_Ekle("T", 1, "Görevi", "a_gorevi", 100, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ff)
        DG1.X_Kolon_Ekle("T", 2, "Birimi", "a_birim", 100, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ff)
        DG1.X_Kolon_Ekle("T", 3, "Telefon(1)", "a_tel1", 100, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ff)
        DG1.X_Kolon_Ekle("T", 4, "Telefon(2)", "a_tel2", 100, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ff)
        DG1.X_Kolon_Ekle("T", 5, "Email", "a_email", 100, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ff)
        DG1.X_Tasarim_Yukle()

        Dim tbl_ozelgun_cb As New DataTable

        ' a_adi is aliased to a_tip so the special-day types line up with the a_tip column of
        ' tbl_ozelgun. They are then offered as the choices of the "CB" combo column at index 3 of
        ' DG2.
        sql = "SELECT a_id, a_adi As a_tip"
        sql &= " FROM " & KUL.tfrm & "ozelguntan"
        sql &= " ORDER BY a_adi"
        tbl_ozelgun_cb = SQL_TABLO(sql)
        tbl_ozelgun.Columns.Add("a_tarih", GetType(System.DateTime))
        tbl_ozelgun.Columns.Add("a_aciklama", GetType(System.String))
        tbl_ozelgun.Columns.Add("a_not", GetType(System.String))
        tbl_ozelgun.Columns.Add("a_tip", GetType(System.String))

        ' The default is today's date taken at load time, not at the moment a row is added. A form
        ' left open past midnight keeps giving new rows the earlier date.
        tbl_ozelgun.Columns.Item("a_tarih").DefaultValue = DateTime.Now.ToShortDateString()

        tbl_ozelgun.Columns.Item("a_aciklama").MaxLength = 50
        tbl_ozelgun.Columns.Item("a_not").MaxLength = 200
        tbl_ozelgun.Columns.Item("a_tip").MaxLength = 50

        Dim ff2 As New Font("Arial", 8, FontStyle.Regular)
        DG2.X_Kolon_Ekle("T", 0, "Tarih", "a_tarih", 100, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ff2)
        DG2.X_Kolon_Ekle("T", 1, "Açıklama", "a_aciklama", 200, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ff2)
        DG2.X_Kolon_Ekle("T", 2, "Notlar", "a_not", 200, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ff2)
        DG2.X_Kolon_Ekle("CB", tbl_ozelgun_cb, 3, "Tipi", "a_tip", 150, 150, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ff2)
        DG2.X_Tasarim_Yukle()

        ' The seven bank columns, each limited to 50 characters, match the seven DG4 columns
        ' defined further down, field for field.
        tbl_banka.Columns.Add("a_bankaadi", GetType(System.String))
        tbl_banka.Columns.Add("a_subekod", GetType(System.String))
        tbl_banka.Columns.Add("a_subeadi", GetType(System.String))
        tbl_banka.Columns.Add("a_hesapno", GetType(System.String))
        tbl_banka.Columns.Add("a_hesapadi", GetType(System.String))
        tbl_banka.Columns.Add("a_aciklama", GetType(System.String))
        tbl_banka.Columns.Add("a_iban", GetType(System.String))

        tbl_banka.Columns.Item("a_bankaadi").MaxLength = 50
        tbl_banka.Columns.Item("a_subekod").MaxLength = 50
        tbl_banka.Columns.Item("a_subeadi").MaxLength = 50
        tbl_banka.Columns.Item("a_hesapno").MaxLength = 50
        tbl_banka.Columns.Item("a_hesapadi").MaxLength = 50
        tbl_banka.Columns.Item("a_aciklama").MaxLength = 50
        tbl_banka.Columns.Item("a_iban").MaxLength = 50

        '// TELEFON GÖRÜŞME GÜNLÜĞÜ
        tbl_gorusme.Columns.Add("a_id", GetType(System.Int32))
        ' The call-log dates are stored as strings here, while XGrid2 formats a_tarih and a_htarih
        ' with "dd.MM.yyyy". Only a_htarih is given the "TAR" column kind.
        tbl_gorusme.Columns.Add("a_adi", GetType(System.String))
        tbl_gorusme.Columns.Add("a_tarih", GetType(System.String))
        tbl_gorusme.Columns.Add("a_not", GetType(System.String))
        tbl_gorusme.Columns.Add("a_htarih", GetType(System.String))

        Dim smallfont As New Font("Arial", 8, FontStyle.Regular)
        DG4.X_Kolon_Ekle("T", 0, "Banka Adı", "a_bankaadi", 150, 150, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, smallfont)
        DG4.X_Kolon_Ekle("T", 1, "Şube Kodu", "a_subekod", 100, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, smallfont)
        DG4.X_Kolon_Ekle("T", 2, "Şube Adı", "a_subeadi", 100, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, smallfont)
        DG4.X_Kolon_Ekle("T", 3, "Hesap Nosu", "a_hesapno", 100, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, smallfont)
        DG4.X_Kolon_Ekle("T", 4, "Hesap Adı", "a_hesapadi", 100, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, smallfont)
        DG4.X_Kolon_Ekle("T", 5, "Açıklama", "a_aciklama", 100, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, smallfont)
        DG4.X_Kolon_Ekle("T", 6, "IBAN Nosu", "a_iban", 100, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, smallfont)
        DG4.X_Tasarim_Yukle()

        ' XGrid2 columns are NotSortable, so the log rows keep the order in which they are loaded.
        ' Only the note and reminder-date columns pass False where the others pass True.
        XGrid2.X_Kolon_Ekle("T", 0, "ID", "a_id", 150, 150, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, smallfont)
        XGrid2.X_Kolon_Ekle("T", 1, "Kullanıcı Adı", "a_adi", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, smallfont)
        XGrid2.X_Kolon_Ekle("T", 2, "Tarih", "a_tarih", 80, 80, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, smallfont)
        XGrid2.X_Kolon_Ekle("T", 3, "Not", "a_not", 200, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, smallfont)
        XGrid2.X_Kolon_Ekle("TAR", 4, "Hatırlatma Tarih", "a_htarih", 80, 80, "", "dd.MM.yyyy", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, smallfont)
        XGrid2.X_Tasarim_Yukle()


        ' XGrid3 and XGrid4 have the same five columns. The only difference is that XGrid4 uses
        ' the "HM" kind for its amount column.
        XGrid3.X_Kolon_Ekle("T", 0, "Vade Tarihi", "a_vadetar", 80, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, smallfont)
        XGrid3.X_Kolon_Ekle("T", 1, "Pörtföy No", "a_portno", 80, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, smallfont)
        XGrid3.X_Kolon_Ekle("T", 2, "Seri No", "a_serino", 80, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, smallfont)
        XGrid3.X_Kolon_Ekle("T", 3, "Tutar", "a_tutar", 80, 80, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, smallfont)
        XGrid3.X_Kolon_Ekle("T", 4, "Durum", "a_durum", 80, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, smallfont)
        XGrid3.X_Tasarim_Yukle()

        XGrid4.X_Kolon_Ekle("T", 0, "Vade Tarihi", "a_vadetar", 80, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, smallfont)
        XGrid4.X_Kolon_Ekle("T", 1, "Pörtföy No", "a_portno", 80, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, smallfont)
        XGrid4.X_Kolon_Ekle("T", 2, "Seri No", "a_serino", 80, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, smallfont)
        XGrid4.X_Kolon_Ekle("HM", 3, "Tutar", "a_tutar", 80, 80, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, smallfont)
        XGrid4.X_Kolon_Ekle("T", 4, "Durum", "a_durum", 80, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, smallfont)
        XGrid4.X_Tasarim_Yukle()

        ' XGrid6 shows one balance per currency. Its a_id column is given a width of 5 and passes
        ' False, unlike the code, balance and balance-type columns.
        XGrid6.X_Kolon_Ekle("T", 0, "Doviz ID", "a_id", 5, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid6.X_Kolon_Ekle("T", 1, "Doviz Kodu", "a_kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid6.X_Kolon_Ekle("T", 2, "Bakiye", "a_bakiye", 90, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid6.X_Kolon_Ekle("T", 3, "Bakiye Tür", "a_bakiyetur", 90, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid6.X_Tasarim_Yukle()

        '/── siparişler
        XGrid7.X_Kolon_Ekle("T", 0, "Sip Tarih", "a_tarih", 120, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid7.X_Kolon_Ekle("T", 1, "Stok Kodu", "a_kod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid7.X_Kolon_Ekle("T", 2, "Stok Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid7.X_Kolon_Ekle("T", 3, "Sip Ack", "a_ack", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid7.X_Kolon_Ekle("T", 4, "Sip Tel", "a_tel", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid7.X_Kolon_Ekle("T", 5, "Depo Adı", "a_depo", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid7.X_Kolon_Ekle("T", 6, "Sip Mik", "a_mik", 100, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid7.X_Kolon_Ekle("T", 7, "Sip Kapanan", "a_kapamik", 100, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid7.X_Kolon_Ekle("T", 8, "Sip Kalan", "a_kalan", 100, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid7.X_Kolon_Ekle("T", 9, "Brm Fiyat", "a_brmfiy", 100, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid7.X_Kolon_Ekle("T", 10, "İsk Tutar", "a_isktut", 100, 100, "", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid7.X_Kolon_Ekle("T", 11, "Tutar", "a_tutar", 100, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid7.X_Kolon_Ekle("T", 12, "Yazar", "a_yazar", 150, 200, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)
        XGrid7.X_Kolon_Ekle("T", 13, "YayınEvi", "a_yayinevi", 150, 200, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, F)

        ' This is the last X_Tasarim_Yukle call in the handler.
        XGrid7.X_Tasarim_Yukle()
        ' BOSALT empties the three lists by selecting all their rows and deleting the selected ones.
        For Each G In {XGrid5, XGrid6, XGrid7} : G.GridView1.OptionsSelection.MultiSelect = True : Next

        ' EVRAK_KLASORU is stored from parameter "037" for use elsewhere in the form.
        EVRAK_KLASORU = Parametre(-1, "037")

        ' Links Tsayi1, Ttextbox3, Tsayi2 and Ttextbox4 in a chain through ENT_GIT, each pointing
        ' at the next, and the last one points at the B_KAYIT button.
        Tsayi1.ENT_GIT = Ttextbox3 : Ttextbox3.ENT_GIT = Tsayi2 : Tsayi2.ENT_GIT = Ttextbox4 : Ttextbox4.ENT_GIT = B_KAYIT

        ' The items are cleared before they are added, so the combo holds exactly active and
        ' passive, with active selected.
        ComboBox21.Items.Clear()
        ComboBox21.Items.Add(XL_Aktif)
        ComboBox21.Items.Add(XL_Pasif)
        ComboBox21.SelectedIndex = 0

        sql = "Select a_id, a_adi"
        sql &= " From tbl_ULKE"
        sql &= " Order By a_kod"
        ' Countries are read in a_kod order, but only a_id and a_adi are returned.
        tbl_ulke = eyaz.eyazdll4.SQL_TABLO(sql)

        tbl_ulke_arama.Columns.Add("a_id", GetType(System.Int32))
        tbl_ulke_arama.Columns.Add("a_adi", GetType(System.String))

        ' Copies each country row into tbl_ulke_arama with the same two columns. When tbl_ulke is
        ' empty, the range 0 to -1 runs no iterations.
        For STS = 0 To (tbl_ulke.Rows.Count() - 1)
            tbl_ulke_arama.Rows.Add(New Object() {NULN(tbl_ulke, STS, "a_id"), NULA(tbl_ulke, STS, "a_adi")})
        Next STS

        ' DisplayMember and ValueMember are set before DataSource, so the binding shows country
        ' names and returns ids from the moment the list is attached.
        ComboBox11.DisplayMember = "a_adi"
        ComboBox11.ValueMember = "a_id"
        ComboBox11.DataSource = tbl_ulke

        Dim tblDeg As New DataTable
        sql = ""
        sql = "SELECT a_userid, a_firma, a_degdevir"
        sql &= " FROM tbl_userfrm"
        ' The filter joins the numeric user code and firm code straight into the SQL text. Val
        ' makes both numeric, so a non-numeric code becomes 0.
        sql &= " WHERE (a_userid = " & Val(KUL.KOD) & ") AND (a_firma = " & Val(KUL.FIRMA) & ")"
        tblDeg = SQL_TABLO(B_SQL, sql)
        ' Panel10 is enabled only when the user's a_degdevir field equals XL_Evet. Any other value
        ' leaves the panel disabled.
        If NULA(tblDeg, 0, "a_degdevir") = XL_Evet Then
            Panel10.Enabled = True
        Else
            Panel10.Enabled = False
        End If

        ' Presets the country combo by its display text from parameter "052". Any exception from
        ' the assignment is swallowed, and the load continues with the default selection.
        Try
            ComboBox11.Text = Parametre(-1, "052")
        Catch ex As Exception

        End Try
        Try
            ' Presets ComboBox1 from parameter "056" in the same way, ignoring any failure.
            ComboBox1.Text = Parametre(-1, "056")
        Catch ex As Exception

        End Try

        ' Runs after the country combo has been bound and preset.
        sehir_yukle(3)

        CGrp1.Init()

        Dim tblMax As New DataTable

        ' Order types come from the maxid table, using the KUL.tper prefix and only rows with
        ' a_tur SIPFIS. They are listed by name, with a_id as the value.
        sql = "Select a_gc, a_id, a_kod, a_adi"
        sql &= " From " & KUL.tper & "maxid"
        sql &= " Where  a_tur = N'SIPFIS'"
        sql &= " Order By a_adi"
        tblMax = eyaz.eyazdll4.SQL_TABLO(sql)
        LCD_doldur(tblMax, "a_id", "a_adi", CB_SipTur)

        CB_SipDurum.Items.Clear()
        ' The first two order states are looked up with Sozlukde_Bul for the current language, and
        ' the third is the shared XL_Tumu text. The default index 0 is the first of these.
        CB_SipDurum.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Açık", eyaz.eyazdll4.L_LISAN))
        CB_SipDurum.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Kapanan", eyaz.eyazdll4.L_LISAN))
        CB_SipDurum.Items.Add(eyaz.eyazdll4.XL_Tumu)
        CB_SipDurum.SelectedIndex = 0
        ' Both order dates start as the same value from TTAR.TARIH(), so the order range initially
        ' covers a single day.
        Tb_SipTar1.TextBox1.Text = TTAR.TARIH()
        Tb_SipTar2.TextBox1.Text = TTAR.TARIH()

        Lisan_Yukle("T-SET", Me)

        Dim TBTSIRA As New DataTable            '// SEKMELERİN SIRASINI BOZMA
        sql = ""
        sql = "SELECT a_tabadi,  a_yeni"
        sql &= " FROM tbl_TabSira "
        ' Any quote in the form Name is doubled before it is placed inside the SQL literal. Rows
        ' come back in a_yeni order, which gives the sequence the user saved for their code.
        sql &= " WHERE a_id =" & Val(KUL.KOD) & " AND a_form ='" & Replace(Name, "'", "''") & "'"
        sql &= " ORDER BY a_yeni"
        TBTSIRA = SQL_TABLO(sql)
        If TBTSIRA.Rows.Count <> 0 Then
            Dim i As Integer = 0 : Dim k As Integer = 0
            ' The pages are removed from the last index to the first so each RemoveAt leaves the
            ' lower indexes valid. AllTbp(i) keeps every page at its original position.
            Dim AllTbp(TabControl1.TabPages.Count - 1) As DevExpress.XtraTab.XtraTabPage
            For i = TabControl1.TabPages.Count - 1 To 0 Step -1
                AllTbp(i) = TabControl1.TabPages(i)
                TabControl1.TabPages.RemoveAt(i)
            Next i
            ' Pages are added back in the saved order by an exact name match. For example, with
            ' original pages A, B, C, D and saved rows C then A, the control gets C, then A. Saved
            ' names that match no page add nothing.
            For i = 0 To TBTSIRA.Rows.Count - 1
                For k = 0 To AllTbp.Length - 1
                    If NULA(TBTSIRA, i, "a_tabadi") = AllTbp(k).Name Then '// burada kıyas yapıyor
                        TabControl1.TabPages.Add(AllTbp(k))
                    End If
                Next k
            Next i
            ' Then appends the AllTbp entries whose original index is at least the number of saved
            ' rows.
            For i = TBTSIRA.Rows.Count To AllTbp.Length - 1
                TabControl1.TabPages.Add(AllTbp(i))
            Next i
        End If

        ' For each page, the first rule whose a_tabkod equals the page Name decides its
        ' visibility: "E" shows the page and any other value hides it. When a page has no rule,
        ' indexing the empty result throws and the Catch shows the page. Because this runs after
        ' the license and menu checks, it sets PageVisible for every page whenever the rule table
        ' has rows.
        If genel.DTCariAlanYetki.Rows.Count <> 0 Then
            For Each tb As DevExpress.XtraTab.IXtraTabPage In TabControl1.TabPages
                Dim SorguSonuc() As DataRow
                Dim W As String = "a_tabkod ='" & DirectCast(tb, DevExpress.XtraTab.XtraTabPage).Name & "'"

                Try
                    SorguSonuc = genel.DTCariAlanYetki.Select(W)

                    If SorguSonuc(0).Item("a_yetki") = "E" Then
                        DirectCast(tb, DevExpress.XtraTab.XtraTabPage).PageVisible = True
                    Else
                        DirectCast(tb, DevExpress.XtraTab.XtraTabPage).PageVisible = False
                    End If
                Catch hata As Exception
                    DirectCast(tb, DevExpress.XtraTab.XtraTabPage).PageVisible = True
                End Try
            Next tb
        End If

        '/ cari kartı açılacak sekme ayarlama
        Dim KulPrm As New Kul_Param
        ' Reads the user's preferred start page from the "CK_T1_Sira" setting. For example, an
        ' a_6ideger of 5 looks up the rule for "TabPage5".
        If KulPrm.Bul(Val(KUL.KOD), "CK_T1_Sira") = True Then
            Try
                Dim SorguSonuc() As DataRow
                Dim W As String = "a_tabkod ='" & "TabPage" & KulPrm.Veri.a_6ideger & "'"

                SorguSonuc = genel.DTCariAlanYetki.Select(W)

                ' The page is selected and TabAdi stored only if the rule for that page is "E".
                ' With no rule, or an empty rule table, the lookup throws and the Catch sets
                ' TabAdi to 0 without changing the selected page.
                If SorguSonuc(0).Item("a_yetki") = "E" Then
                    For Each tp As DevExpress.XtraTab.XtraTabPage In TabControl1.TabPages
                        If tp.Name = "TabPage" & KulPrm.Veri.a_6ideger Then TabControl1.SelectedTabPage = tp
                    Next tp
                    TabAdi = KulPrm.Veri.a_6ideger
                End If

            Catch hata As Exception
                TabAdi = 0
            End Try
        End If

        ' The user's branches are loaded into ComboBox15 after the tab setup.
        genel.KulSube_Yukle(ComboBox15)
        ' BOSALT clears the card after all grids and combos are ready, and focus then goes to
        ' Tmetin2.
        BOSALT() : Tmetin2.Focus()

        ' Clicking S_Ekle is the last step, so it runs on a fully prepared form.
        If ekleGelsin = True Then S_Ekle.PerformClick()

    End Sub
End Class
