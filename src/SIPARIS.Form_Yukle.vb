' Sets up the order list form when it loads and handles its first actions. The load handler reads
' parameter "059" into BASAMAK, restores the saved date filter for this form and the current date,
' and closes the form at once when GelenIDD is 0. Otherwise it builds the grid columns, derives
' the check-box columns from numeric flag fields, fills the option combos and the database
' lookups, then applies the user's depot rights and the language. The date boxes open the date
' filter dialog on F3 and move focus on Enter. Button3 prepares a new order record and switches to
' the entry tab.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class SIPARIS
    Inherits System.Windows.Forms.Form

    Private Sub STOK_ISLEM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim slsm As String = ""
        Me.Location = New Point(0, 0)

        ' BASAMAK falls back to 14 only when parameter "059" comes back empty; any other text goes
        ' through Val, so text with no leading number sets BASAMAK to 0 rather than 14.
        If eyazdll4.Parametre(-1, "059") = "" Then BASAMAK = 14 Else BASAMAK = Val(eyazdll4.Parametre(-1, "059"))
        ' The saved date filter is read per form, keyed by Me.Name (1 for the start box, 2 for the
        ' end box). The F3 dialog in the key handlers is given the same name.
        TextBox1.Text = eyazdll4.TARIH_FILTE_OKU(1, Me.Name)
        TextBox2.Text = eyazdll4.TARIH_FILTE_OKU(2, Me.Name)
        TextBox3.Text = eyazdll4.TTAR.TARIH()
        ' When GelenIDD is 0 the form disposes itself here, so none of the grid, combo, permission
        ' or language setup below runs.
        If GelenIDD = 0 Then MyBase.Dispose() : Exit Sub

        Grid1_Yukle()

        ' This one bold font object is passed to every column added below.
        Dim Lb As New Font("Arial", 8, FontStyle.Bold)
        ' The fourth argument is the field name. The unbound expressions and Columns(...) lookups
        ' further down find columns by that name, so renaming a field here also means changing
        ' those lines.
        DGV1.X_Kolon_Ekle("T", 0 _
                   , "Evrak Türü", "a_tur", 0, 10, , , 0, True, True _
                   , Color.WhiteSmoke, Color.Blue _
                   , , Lb)
        DGV1.X_Kolon_Ekle("T", 1 _
                  , "Evrak Id", "a_id", 0, 10, , , 0, True, True _
                  , Color.WhiteSmoke, Color.Blue _
                  , , Lb)
        DGV1.X_Kolon_Ekle("T", 2 _
                  , "İşlem No", "a_kod", 100, 20, , , 0, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("T", 3 _
                   , "Belge No", "a_bno", 100, 20, , , 0, True, True _
                   , Color.WhiteSmoke, Color.DimGray _
                   , , Lb)
        DGV1.X_Kolon_Ekle("T", 4 _
                   , "Tarih", "a_tarih", 100, 20, , "dd.MM.yyyy", 0, True, True _
                   , Color.WhiteSmoke, Color.DimGray _
                   , , Lb)
        DGV1.X_Kolon_Ekle("T", 5 _
                    , "Ch.Kodu", "c_kod", 100, 20, , , 0, True, True _
                    , Color.WhiteSmoke, Color.DimGray _
                    , , Lb)
        DGV1.X_Kolon_Ekle("T", 6 _
                   , "Ch.Adı", "c_adi", 150, 200, , , 0, True, True _
                   , Color.WhiteSmoke, Color.DimGray _
                   , , Lb)
        DGV1.X_Kolon_Ekle("T", 7 _
                  , "Tutar", "a_tuttop", 100, 20, "0", "##,##0.#0######" _
                  , 4, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        ' a_kesin holds the raw approval value. The visible "Onay" check column a_onay, added
        ' later, is computed from it by the expression set after all the columns exist.
        DGV1.X_Kolon_Ekle("CH", 8, "Onay", "a_kesin", 60, 20, , , 32, True, False _
                          , Color.WhiteSmoke, Color.DimGray _
                          , , Lb)
        DGV1.X_Kolon_Ekle("T", 9 _
                , "C.Yan.", "a_cyansit", 60, 10, , , 0, True, True _
                , Color.WhiteSmoke, Color.DimGray _
                , , Lb)
        DGV1.X_Kolon_Ekle("T", 10 _
                , "S.Yan.", "a_syansit", 60, 10, , , 0, True, True _
                , Color.WhiteSmoke, Color.DimGray _
                , , Lb)
        DGV1.X_Kolon_Ekle("T", 11 _
                , "Toplam Kapanan", "Top_Kapa", 80, 10, , , 0, True, True _
                , Color.WhiteSmoke, Color.DimGray _
                , , Lb)
        DGV1.X_Kolon_Ekle("T", 12 _
                , "Toplam Miktar", "Top_Mik", 80, 10, , , 0, True, True _
                , Color.WhiteSmoke, Color.DimGray _
                , , Lb)
        ' a_onay gets its value only from the UnboundExpression on a_kesin. The same raw/derived
        ' pairing is used for a_webonay→a_wonay, a_gelsip→a_xgelsip and a_kapat→a_xkapat.
        DGV1.X_Kolon_Ekle("CH", 13, "Onay", "a_onay", 60, 20, , , 0, True, True _
                          , Color.WhiteSmoke, Color.DimGray _
                          , , Lb)
        DGV1.X_Kolon_Ekle("T", 14 _
                , "Belge Açıklaması", "a_ack", 150, 200, , , 0, True, True _
                , Color.WhiteSmoke, Color.DimGray _
                , , Lb)
        DGV1.X_Kolon_Ekle("T", 15 _
                  , "Şube Adı", "a_subeadi", 150, 200, , , 0, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("T", 16 _
                  , "Depo Kodu", "Depo_Kodu", 100, 200, , , 0, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("T", 17 _
                  , "Depo Adı", "Depo_Adi", 150, 200, , , 0, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("T", 18 _
                  , "Ch.Adr(1)", "c_adr1", 150, 200, , , 0, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("T", 19 _
                  , "Ch.Adr(2)", "c_adr2", 150, 200, , , 0, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("T", 20 _
                  , "Ch.Adr(3)", "c_adr3", 150, 200, , , 0, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("CH", 21, "WOnay", "a_webonay", 60, 20, , , 32, True, False _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("CH", 22, "Web Onay", "a_wonay", 60, 20, , , 0, True, True _
                          , Color.WhiteSmoke, Color.DimGray _
                          , , Lb)
        DGV1.X_Kolon_Ekle("T", 23 _
                   , "Toplam Kalan", "Top_Kalan", 80, 10, , , 0, True, True _
                   , Color.WhiteSmoke, Color.DimGray _
                   , , Lb)
        DGV1.X_Kolon_Ekle("CH", 24, "G.Sip", "a_gelsip", 60, 20, , , 32, True, False _
                          , Color.WhiteSmoke, Color.DimGray _
                          , , Lb)
        DGV1.X_Kolon_Ekle("CH", 25, "Gel.Sip.", "a_xgelsip", 60, 20, , , 0, True, True _
                          , Color.WhiteSmoke, Color.DimGray _
                          , , Lb)
        DGV1.X_Kolon_Ekle("T", 26 _
                  , "Sipariş Ch.Adı", "a_fcari", 150, 200, , , 0, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("T", 27 _
                  , "Sipariş Ch.Adres1", "a_fadres1", 150, 200, , , 0, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("T", 28 _
                  , "Sipariş Ch.Adres2", "a_fadres2", 150, 200, , , 0, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("T", 29 _
                  , "Sipariş Ch.VD", "a_fvda", 150, 200, , , 0, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("T", 30 _
                  , "Sipariş Ch.VNo", "a_fvno", 150, 200, , , 0, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("T", 31 _
                  , "Sipariş Durumu", "a_kapat", 150, 200, , , 0, True, False _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("CH", 32, "Sipariş Durumu", "a_xkapat", 60, 20, , , 0, True, True _
                          , Color.WhiteSmoke, Color.DimGray _
                          , , Lb)
        DGV1.X_Kolon_Ekle("T", 33 _
                  , "Sevkiyat Ch.Adı", "a_scari", 150, 200, , , 0, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("T", 34 _
                  , "Sevkiyat Ch.Adres1", "a_sadres1", 150, 200, , , 0, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("T", 35 _
                  , "Sevkiyat Ch.Adres2", "a_sadres2", 150, 200, , , 0, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("T", 36 _
                  , "Sevkiyat Ch.VD", "a_svda", 150, 200, , , 0, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("T", 36 _
                  , "Sevkiyat Ch.VNo", "a_svno", 150, 200, , , 0, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("T", 37 _
                  , "Ödeme Şekli", "a_is_odesek", 100, 100, , , 0, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("T", 38 _
                  , "Sevkiyat Şekli", "a_is_sevsek", 100, 100, , , 0, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("T", 39 _
                  , "Ambalaj Şekli", "a_is_ambsek", 100, 100, , , 0, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("T", 40 _
                  , "Nakliye Şekli", "a_is_naksek", 100, 100, , , 0, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)
        DGV1.X_Kolon_Ekle("T", 41 _
                  , "Kdv Tutar", "a_kdvtop", 100, 100, "##,##.#0", , 4, True, True _
                  , Color.WhiteSmoke, Color.DimGray _
                  , , Lb)

        ' Each expression yields True only when the raw field equals exactly 1. For example,
        ' a_kesin = 1 ticks the box, while 0, 2 or a null value leaves it clear. These assignments
        ' need the named columns to exist already, so they must stay after all the X_Kolon_Ekle
        ' calls.
        DGV1.GridView1.Columns("a_onay").UnboundExpression = "Iif([a_kesin]==1, True , False)"
        DGV1.GridView1.Columns("a_wonay").UnboundExpression = "Iif([a_webonay]==1, True , False)"
        DGV1.GridView1.Columns("a_xgelsip").UnboundExpression = "Iif([a_gelsip]==1, True , False)"
        DGV1.GridView1.Columns("a_xkapat").UnboundExpression = "Iif([a_kapat]==1, True , False)"

        ' Called only after every column and unbound expression is defined, so whatever it applies
        ' to the grid sees the complete column set.
        DGV1.X_Tasarim_Yukle()


        ' ComboBox3 and ComboBox13 get the same three choices, and index 0 (XL_Tumu) is the
        ' default. The order of the Add calls fixes which index each choice has.
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add(XL_Tumu)
        ComboBox3.Items.Add(XL_ONAYLI)
        ComboBox3.Items.Add(XL_ONAYSIZ)
        ComboBox3.SelectedIndex = 0

        ComboBox13.Items.Clear()
        ComboBox13.Items.Add(XL_Tumu)
        ComboBox13.Items.Add(XL_ONAYLI)
        ComboBox13.Items.Add(XL_ONAYSIZ)
        ComboBox13.SelectedIndex = 0

        ComboBox5.Items.Clear()
        ' Item texts pass through Sozlukde_Bul with L_LISAN, so the displayed text depends on the
        ' language. Code that reads these combos should rely on SelectedIndex, not on the text.
        ComboBox5.Items.Add(Sozlukde_Bul("Stok bazında", L_LISAN))
        ComboBox5.Items.Add(Sozlukde_Bul("Cari bazında", L_LISAN))
        ComboBox5.Items.Add(Sozlukde_Bul("Stok + Cari bazında", L_LISAN))
        ComboBox5.SelectedIndex = 0

        ComboBox4.Items.Clear()
        ComboBox4.Items.Add(Sozlukde_Bul("Siparişteki cariden alınan", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Tüm carilerden alınan", L_LISAN))
        ComboBox4.SelectedIndex = 0

        ComboBox6.Items.Clear()
        ComboBox6.Items.Add(XL_Tumu)
        ComboBox6.Items.Add(Sozlukde_Bul("Kapananlar", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Kapanmayanlar", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Hepsi Kapalı", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Hepsi Açık", L_LISAN))


        ComboBox6.SelectedIndex = 0

        ComboBox7.Items.Clear()
        ' The literal "H"/"E" items are not translated, and "H" at index 0 is the default.
        ' ComboBox9 below is filled the same way.
        ComboBox7.Items.Add("H")
        ComboBox7.Items.Add("E")
        ComboBox7.SelectedIndex = 0

        ComboBox8.Items.Clear()
        ComboBox8.Items.Add(Sozlukde_Bul("Ekrana", L_LISAN))
        ComboBox8.Items.Add(Sozlukde_Bul("Grafik", L_LISAN))
        ComboBox8.Items.Add(Sozlukde_Bul("Kullanıcı Tanımlı", L_LISAN))
        ComboBox8.Items.Add(Sozlukde_Bul("Dot Matrix", L_LISAN))
        ComboBox8.Items.Add(Sozlukde_Bul("Kare Barkod", L_LISAN))
        ComboBox8.SelectedIndex = 0

        ComboBox9.Items.Clear()
        ComboBox9.Items.Add("H")
        ComboBox9.Items.Add("E")
        ComboBox9.SelectedIndex = 0

        Dim tbl As New DataTable

        ComboBox10.Items.Clear()
        ' DisplayMember and ValueMember are set before DataSource is assigned, so the binding uses
        ' a_adi for the text and a_id for SelectedValue from the start.
        ComboBox10.DisplayMember = "a_adi"
        ComboBox10.ValueMember = "a_id"

        slsm = ""
        slsm = "SELECT a_id, a_adi FROM tbl_sip_altur"
        tbl = SQL_TABLO(slsm, "T", False, False)
        ComboBox10.DataSource = tbl

        Grid2_Olustur() 'depoların listelenmesi
        Grid3_Olustur() 'stok fişleri
        ' ComboBox2 is the list Button3 checks before it allows a new record. If tur_doldur leaves
        ' it empty, new entry is refused with a warning.
        tur_doldur(ComboBox2)
        tur_doldur(ComboBox1)

        dov_doldur(ComboBox23)
        depo_doldur()

        'CB_IS_SUBE ComboBox'u doldurulur
        CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)

        '----------------------------------------------
        'ComboBox14 ' ilgili

        slsm = "SELECT a_id, a_adi "
        ' The personnel table name is built from the KUL.tfrm prefix, and only rows whose a_statu
        ' equals XL_Aktif are listed.
        slsm = slsm & " FROM " & KUL.tfrm & "personel"
        slsm = slsm & " WHERE a_statu = N'" & XL_Aktif & "'"

        tbl = SQL_TABLO(slsm, "T", False, False)
        ' An extra row with id "0" and an empty name is added to the fetched rows before binding.
        ' This gives the combo a blank entry, which is what SelectedValue = 0 below selects.
        tbl.Rows.Add("0", "")
        ComboBox14.Items.Clear()
        ComboBox14.ValueMember = "a_id"
        ComboBox14.DisplayMember = "a_adi"
        ComboBox14.DataSource = tbl
        ' Selecting value 0 works only because of the blank row added above. Without that row, no
        ' item would match.
        ComboBox14.SelectedValue = 0    'ilgili

        '-----------------------
        Lisan_Yukle("T-SET", Me)


        ' The Tag stays "0" except while Button3 switches tabs in code, when it is set to "1" for
        ' the duration of that change.
        TabControl1.Tag = "0"

        H_Combo.Items.Clear()
        ' Each action text is prefixed with a fixed two-digit number from "01" to "21" that stays
        ' the same whatever the language. Only the part after the prefix is translated.
        H_Combo.Items.Add("01 " & Sozlukde_Bul("Fatura Oluştur", L_LISAN))
        H_Combo.Items.Add("02 " & Sozlukde_Bul("İrsaliye Oluştur", L_LISAN))
        H_Combo.Items.Add("03 " & Sozlukde_Bul("Faturaları Göster", L_LISAN))
        H_Combo.Items.Add("04 " & Sozlukde_Bul("Ver.Sipariş", L_LISAN))
        H_Combo.Items.Add("05 " & Sozlukde_Bul("Al.Sipariş", L_LISAN))
        H_Combo.Items.Add("06 " & Sozlukde_Bul("Seçilen Satırları Sil", L_LISAN))
        H_Combo.Items.Add("07 " & Sozlukde_Bul("Ek Notlar", L_LISAN))
        H_Combo.Items.Add("08 " & Sozlukde_Bul("Tablo", L_LISAN))
        H_Combo.Items.Add("09 " & Sozlukde_Bul("Kolon Ayarlarını Sıfırla", L_LISAN))
        H_Combo.Items.Add("10 " & Sozlukde_Bul("Stok Hareketleri", L_LISAN))
        H_Combo.Items.Add("11 " & Sozlukde_Bul("Yapıştır", L_LISAN))
        H_Combo.Items.Add("12 " & Sozlukde_Bul("Taksitli Satış", L_LISAN))
        H_Combo.Items.Add("13 " & Sozlukde_Bul("Kare Barkod Oku", L_LISAN))
        H_Combo.Items.Add("14 " & Sozlukde_Bul("Stok Yeterlilik Durumu", L_LISAN))
        H_Combo.Items.Add("15 " & Sozlukde_Bul("Sipariş Satır Detayı", L_LISAN))
        H_Combo.Items.Add("16 " & Sozlukde_Bul("Cari Kasa Tahsilat", L_LISAN))
        H_Combo.Items.Add("17 " & Sozlukde_Bul("Cari Banka Tahsilat", L_LISAN))
        H_Combo.Items.Add("18 " & Sozlukde_Bul("Teklif Aktar", L_LISAN))
        H_Combo.Items.Add("19 " & Sozlukde_Bul("Dosyadan Oku", L_LISAN))
        H_Combo.Items.Add("20 " & Sozlukde_Bul("Fiş Oluştur", L_LISAN))
        H_Combo.Items.Add("21 " & Sozlukde_Bul("Tahsilat İşlemleri", L_LISAN))

        H_Combo.SelectedIndex = 0


        '--------------------------------------------
        KDV_TEV_SINIR = Val(eyazdll4.Parametre(-1, "069"))

        ' Two fixed choices are added, purchase invoices at index 0 (the default) and sales
        ' invoices at index 1.
        CB_Fatura.Items.Clear()
        CB_Fatura.Items.Add(Sozlukde_Bul("Alış Faturaları", L_LISAN))
        CB_Fatura.Items.Add(Sozlukde_Bul("Satış Faturaları", L_LISAN))
        CB_Fatura.SelectedIndex = 0
        ' Runs after depo_doldur has filled the depot combo. Users without depot-change rights
        ' then get D_Combo set to their own depot from a list that already holds it.
        KULLANICI_DE_YETKI()
        ' Language loading runs a second time here, after H_Combo, CB_Fatura and the other
        ' controls filled since the first call have their content.
        Lisan_Yukle("T-SET", Me)

        Menuleri_Cevir(Kisa_Menu)
        Menuleri_Cevir(ContextMenu1)
    End Sub
  
    ''' <summary>
    ''' Lists the a_id and a_kod columns of tbl_doviz and hands the table to LCD_doldur, with a_id
    ''' as the value and a_kod as the display text, for the given combo.
    ''' </summary>
    Public Sub dov_doldur(ByRef cb As ComboBox)
        Dim tbl As New DataTable
        Dim slsm As String
        'CbC_Dov doldur
        slsm = "SELECT a_id, a_kod"
        slsm += " FROM tbl_doviz"
        tbl = SQL_TABLO(slsm, "T", False, False)
        LCD_doldur(tbl, "a_id", "a_kod", cb)
    End Sub

    ''' <summary>
    ''' Applies the user's depot-change right to the depot controls. It runs at load and again in
    ''' Button3 after yeni_belge, so a new record always starts with these rules in force.
    ''' </summary>
    Public Sub KULLANICI_DE_YETKI()
        ' Only KUL.PRM_EHa_degdepo equal to XL_Evet unlocks TextBox12 and Button12. Any other
        ' value, including an empty one, locks both.
        If KUL.PRM_EHa_degdepo = XL_Evet Then
            TextBox12.ReadOnly = False
            Button12.Enabled = True
        Else
            TextBox12.ReadOnly = True
            Button12.Enabled = False
        End If
        If KUL.PRM_EHa_degdepo = XL_Evet Then
            'Depo değiştirebilir
            D_Combo.Enabled = True
        Else
            'Depo değiştiremez
            D_Combo.SelectedValue = KUL.ID_DEPO
            D_Combo.Enabled = False
        End If
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' F3 opens the date filter dialog modally for this form and disposes it once closed.
        ' KeyDown_DATE still runs afterwards for every key, F3 included.
        If e.KeyCode = Keys.F3 Then
            Dim ftar As New A_FTARIH
            ftar.Form_Adi = Me.Name
            ftar.ShowDialog()
            ftar.Dispose()
        End If
        KeyDown_DATE(TextBox1, e)
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter moves focus from the start date to the end date, and Handled stops the key from
        ' reaching the box. KeyPress_DATE still receives the event afterwards.
        If e.KeyChar = Chr(13) Then
            TextBox2.Focus()
            e.Handled = True
        End If
        KeyPress_DATE(TextBox1, e)
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.F3 Then
            Dim ftar As New A_FTARIH
            ftar.Form_Adi = Me.Name
            ftar.ShowDialog()
            ftar.Dispose()
        End If
        KeyDown_DATE(TextBox2, e)
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Enter in the end date moves on to TextBox14, continuing the TextBox1 → TextBox2 →
        ' TextBox14 focus chain.
        If e.KeyChar = Chr(13) Then
            TextBox14.Focus()
            e.Handled = True
        End If
        KeyPress_DATE(TextBox2, e)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Without any document types there is nothing to fill FTUR from, so a new record is
        ' refused and focus returns to the start date.
        If Not ComboBox2.Items.Count > 0 Then
            SORU("Uyarı", "Belge türleri bulunamıyor", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        '--------------------------------------------
        '       BELGE GİRİŞİ YENİ KAYIT
        '--------------------------------------------
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        Button7.Enabled = True
        '--------------------------------------------
        '       YENİ KAYIT HAZIRLIKLARI
        '--------------------------------------------
        GroupBox1.Visible = True
        GroupBox2.Visible = False

        '----------------------------------------------------------
        'stok fişi başlıkları ekrana doldurulur
        '----------------------------------------------------------
        yeni_belge("Button3")
        FTUR.Text = ComboBox2.Text
        ' The document type is stored twice, as text for display and as the trimmed selected id in
        ' Tag.
        FTUR.Tag = Trim(ComboBox2.SelectedValue.ToString)
        KurGuncelleCheck.Checked = KUL.PRM_EHa_SIPKURGUNCELLE
        ' The header is filled with -1 for both arguments, the values this form passes when it
        ' opens a new, unsaved document.
        stok_fisi(-1, -1)
        BFis_Kaydet.Text = XL_ONAYLA
        Button7.Enabled = True
        TextBox20.Enabled = True
        BFis_Kaydet.Enabled = True
        ' The Tag is raised to "1" only around the programmatic switch to tab 1, then set back to
        ' "0". Code that checks the Tag during the change can then tell it apart from a tab click
        ' by the user.
        TabControl1.Tag = "1"
        TabControl1.SelectedIndex = 1
        TabControl1.Tag = "0"
        CB_IS_SUBE.Enabled = True
        ' A new record starts in the user's own branch (KUL.ID_SUBE). The branch combo stays
        ' enabled, so the user can still change it.
        CB_IS_SUBE.SelectedValue = KUL.ID_SUBE
        ' Re-applied after yeni_belge so the depot lock and the default depot hold for the new
        ' record as well.
        KULLANICI_DE_YETKI()
        TextBox7.Focus()

        TextBox7.Focus()
        Button10.PerformClick()
        Button10.PerformClick()
        TextBox8.Focus()

    End Sub

End Class
