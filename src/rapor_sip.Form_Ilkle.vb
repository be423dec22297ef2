' Prepares rapor_sip before use: clears and refills the choice lists, sets default dates and
' selections, and defines the result grid column by column. Grid columns bind by name to fields a
' query must return, such as the aliases Alinan_Detay produces (Islem_No, ckod, kalan and others)
' and the firma and siptur columns it adds in memory. Every list text depends on eyaz.L_LISAN, so
' code that tests a selection must compare translated text or use the index.
Imports System.Drawing
Imports System.Media
Imports System.Data.OleDb
Imports MySql.Data
Imports MySql.Data.MySqlClient
Partial Public Class rapor_sip
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the filter lists, sets the default dates and selections, and adds the result grid's
    ''' 127 columns.
    ''' </summary>
    Public Sub form_ilkle()
        Dim Bak As String = ""
        ' Each list is cleared before it is filled, so a second call keeps one copy of each choice
        ' instead of doubling them.
        ComboBox4.Items.Clear()
        ' The order of these Add calls fixes each choice's index: 0 "Alınan Siparişler", 1
        ' "Verilen Siparişler", 2 and 3 the "Kapanan Detaylı" variant of each, in the same order.
        ComboBox4.Items.Add(eyaz.Sozlukde_Bul("Alınan Siparişler", eyaz.L_LISAN))
        ' Each item text passes through Sozlukde_Bul with eyaz.L_LISAN, so what the user sees
        ' depends on the language setting. Code that compares the selected text must translate its
        ' Turkish key the same way, as Button1_Click in rapor_satis does; comparing SelectedIndex
        ' avoids the lookup.
        ComboBox4.Items.Add(eyaz.Sozlukde_Bul("Verilen Siparişler", eyaz.L_LISAN))
        ComboBox4.Items.Add(eyaz.Sozlukde_Bul("Alınan Siparişler Kapanan Detaylı", eyaz.L_LISAN))
        ' Alinan_Detay copies ComboBox4.Text into the siptur column of every row, so the
        ' translated label of the chosen item is what appears in that report.
        ComboBox4.Items.Add(eyaz.Sozlukde_Bul("Verilen Siparişler Kapanan Detaylı", eyaz.L_LISAN))
        ' Items.Clear also drops the current selection, leaving SelectedIndex at -1, so each list
        ' that needs a default must have SelectedIndex set again after its Add calls.
        ComboBox1.Items.Clear()
        ' Index 0 is eyaz.XL_Tumu, 1 "Kapanan", 2 "Açık". The list starts on index 0.
        ComboBox1.Items.Add(eyaz.XL_Tumu)
        ' Unlike the other two items, the first is eyaz.XL_Tumu as it stands, not a Sozlukde_Bul
        ' result; rapor_satis treats that same value in its group boxes as no filter.
        ComboBox1.Items.Add(eyaz.Sozlukde_Bul("Kapanan", eyaz.L_LISAN))
        ComboBox1.Items.Add(eyaz.Sozlukde_Bul("Açık", eyaz.L_LISAN))
        ComboBox1.SelectedIndex = 0
        ComboBox3.Items.Clear()
        ' Index 0, "Sadece Kalanı Göster", is the default. Index 1 shows quantity, closed and
        ' remaining together.
        ComboBox3.Items.Add(eyaz.Sozlukde_Bul("Sadece Kalanı Göster", eyaz.L_LISAN))
        ' The key ends in a space and reaches Sozlukde_Bul with that space, so any lookup or
        ' comparison for this item must include it.
        ComboBox3.Items.Add(eyaz.Sozlukde_Bul("Miktar + Kapanan + Kalan ", eyaz.L_LISAN))
        ComboBox3.SelectedIndex = 0
        ComboBox2.Items.Clear()
        ' Index order is 0 "Tarih + Cari + Stok", 1 "Stok Koduna Göre", 2 "Stok Adına Göre", 3
        ' "Yayınevi". The default selection is set further down, after the dates.
        ComboBox2.Items.Add(eyaz.Sozlukde_Bul("Tarih + Cari + Stok", eyaz.L_LISAN))
        ' Because ComboBox2 later starts on index 1, swapping these Add calls changes which sort
        ' order the form opens with.
        ComboBox2.Items.Add(eyaz.Sozlukde_Bul("Stok Koduna Göre", eyaz.L_LISAN))
        ComboBox2.Items.Add(eyaz.Sozlukde_Bul("Stok Adına Göre", eyaz.L_LISAN))
        ComboBox2.Items.Add(eyaz.Sozlukde_Bul("Yayınevi", eyaz.L_LISAN))
        ComboBox6.Items.Clear()
        ' Index 0, "Benzeyen", is the default. Index 1 is "Boş Olan" and index 2 is "Boş Olmayan".
        ComboBox6.Items.Add(eyaz.Sozlukde_Bul("Benzeyen", eyaz.L_LISAN))
        ComboBox6.Items.Add(eyaz.Sozlukde_Bul("Boş Olan", eyaz.L_LISAN))
        ComboBox6.Items.Add(eyaz.Sozlukde_Bul("Boş Olmayan", eyaz.L_LISAN))
        ComboBox6.SelectedIndex = 0
        ' ToShortDateString follows the current culture, so the default text in these boxes
        ' changes with regional settings. Any code that parses it back must use the same culture.
        TextBox2.Text = Now.ToShortDateString
        ' TbTarih1 and TbTarih2 get the same value, so a report run without changing them covers a
        ' single day.
        TbTarih1.TextBox1.Text = Now.ToShortDateString
        TbTarih2.TextBox1.Text = Now.ToShortDateString
        ' The second pair of date boxes starts from eyaz.TTAR.TARIH instead of today's date.
        TbTarih3.TextBox1.Text = eyaz.TTAR.TARIH
        ' TbTarih3 and TbTarih4 also start equal, so their range is likewise a single day until
        ' the user changes it.
        TbTarih4.TextBox1.Text = eyaz.TTAR.TARIH
        ' ComboBox4 gets its selection only here, after every other list is filled and the date
        ' boxes hold their defaults. If a SelectedIndexChanged handler on it reads the other
        ' filters or the dates, they are already set.
        ComboBox4.SelectedIndex = 0
        ' ComboBox2 starts on index 1, "Stok Koduna Göre", not on its first item. This works only
        ' because all four items are added above; an index past the item count throws
        ' ArgumentOutOfRangeException.
        ComboBox2.SelectedIndex = 1
        ' One Font instance is shared by all 127 columns below.
        Dim fnt = New Font("Arial", 8, FontStyle.Bold)
        ' The second argument runs from 0 to 126 in call order with no gaps, so inserting a column
        ' here shifts the number of every later call. Columns 0 and 1 differ from the rest in
        ' their third argument (0 instead of 100 or 150) and in their blue header color.
        DGV1.X_Kolon_Ekle("T", 0, "Firma", "firma", 0, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)
        ' Columns 0 and 1 bind firma and siptur, the two columns Alinan_Detay adds to its table
        ' after the query rather than selecting them.
        DGV1.X_Kolon_Ekle("T", 1, "Sipariş Tür Adı", "siptur", 0, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)
        ' The third and fourth arguments are 100 and 20 from here through column 10 and again for
        ' columns 19 to 21; columns 11 to 18 and every column from 22 on use 150 and 200.
        DGV1.X_Kolon_Ekle("T", 2, "Sipariş Tür", "a_tur", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' a_tur and a_id together identify an order, the same pair on which Alinan_Detay joins
        ' sipdet to sipmas.
        DGV1.X_Kolon_Ekle("T", 3, "Sipariş Id", "a_id", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' The order date column uses the fixed pattern dd.MM.yyyy. The default filter dates set
        ' above come from ToShortDateString and follow the machine's culture, so the two can look
        ' different on the same screen.
        DGV1.X_Kolon_Ekle("T", 4, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' Teslim Tarihi appears twice: here it is bound to a_teslim with no format pattern, and at
        ' column 24 to Teslim_Tar, the alias Alinan_Detay gives M.a_teslim.
        DGV1.X_Kolon_Ekle("T", 5, "Teslim Tarihi", "a_teslim", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' a_cari_id and a_stok_id are the raw ids that Alinan_Detay joins to cari and stok; the
        ' readable codes and names are in columns 11 to 14.
        DGV1.X_Kolon_Ekle("T", 6, "Cari Id", "a_cari_id", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 7, "Stok Id", "a_stok_id", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' Miktar, Kapanan and Kalan are line quantities. In Alinan_Detay, kalan is D.a_mik -
        ' D.a_kapamik, so a line ordered 10 with 4 closed shows 6 here.
        DGV1.X_Kolon_Ekle("T", 8, "Miktar", "a_mik", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 9, "Kapanan", "a_kapamik", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 10, "Kalan", "kalan", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' ckod, cad, skod and sad are aliases, not table fields: Alinan_Detay selects C.a_kod,
        ' C.a_adi, S.a_kod and S.a_adi under these names, keeping them apart from the bare a_kod
        ' and a_adi bound in columns 16 and 17.
        DGV1.X_Kolon_Ekle("T", 11, "Ch.Kodu", "ckod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 12, "Ch.Adı", "cad", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 13, "Stok Kodu", "skod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 14, "Stok Adı", "sad", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 15, "Açıklama", "a_ack", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' a_kod and a_adi are bound without an alias, so they show whichever result column has
        ' that exact name; Alinan_Detay renames every a_kod and a_adi it selects, so none of its
        ' values bind here.
        DGV1.X_Kolon_Ekle("T", 16, "Yazar Kodu", "a_kod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 17, "Yazar Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 18, "Depo Adı", "Depo_Adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' SKalan_Miktar is a separate field from kalan in column 10; each column binds only to the
        ' field of its own name.
        DGV1.X_Kolon_Ekle("T", 19, "Kalan Miktar", "SKalan_Miktar", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' In Alinan_Detay, Islem_No and Belge_No come from the order header (M.a_kod and M.a_bno),
        ' and Kay_Tarih in column 23 comes from M.a_tarih, so they are header values, apart from
        ' the a_tarih bound in column 4.
        DGV1.X_Kolon_Ekle("T", 20, "işlem No", "Islem_No", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 21, "Belge No", "Belge_No", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 22, "Evrak Açıklaması", "Aciklama", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' Kay_Tarih and Teslim_Tar take 150 and 200 like the text columns and have no date
        ' pattern, unlike column 4.
        DGV1.X_Kolon_Ekle("T", 23, "Kayıt Tarihi", "Kay_Tarih", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 24, "Teslim Tarihi", "Teslim_Tar", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 25, "Evrak Açıklaması", "Aciklama", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' a_isktop, a_kdvtop and a_tuttop are the same field names that topl_sat_Sube and
        ' topl_sat_Depo sum from stkhmas headers as ISK, KDV and TUT.
        DGV1.X_Kolon_Ekle("T", 26, "İskonto Toplamı", "a_isktop", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 27, "Kdv Toplamı", "a_kdvtop", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 28, "Tutar Toplamı", "a_tuttop", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 29, "Cariye Yansıtma", "a_cyansit", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 30, "Ödeme Şekli", "a_is_odesek", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 31, "Sevkiyat Şekli", "a_is_sevsek", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 32, "Ambalaj Şekli", "a_is_ambsek", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 33, "Nakliye Şekli", "a_is_naksek", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' Columns 34 to 39 hold line price, tax and discount fields; Alinan_Detay selects
        ' D.a_brmfiy and D.a_tutar under their own names, so those two bind here without aliases.
        DGV1.X_Kolon_Ekle("T", 34, "Birim Fiyat", "a_brmfiy", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 35, "Kdv %", "a_kdv", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 36, "Kdvtutarı", "a_kdvtut", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 37, "İsk %", "a_isk", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 38, "İskonto Tutarı", "a_isktut", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 39, "Tutar", "a_tutar", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' Columns 40 to 43 bind the line's unit fields as they are, with no format pattern, unlike
        ' the amount columns further down.
        DGV1.X_Kolon_Ekle("T", 40, "Stok Birimi", "a_sbrm", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 41, "Birim Çarpanı", "a_sbrmcrp", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 42, "Ana Birim Mik.", "a_sbrmmik", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 43, "Ana Birim Fiy.", "a_sbrmfiy", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' Columns 44 to 91 show customer-card fields. The headers say Cari, but the bound names
        ' are plain a_ fields, so a query that also returns another table's field of the same name
        ' must alias one side.
        DGV1.X_Kolon_Ekle("T", 44, "Cari Alternatif Adı", "a_aadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 45, "Cari İlgili", "a_ilgili", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 46, "Cari Unvan1", "a_unvan1", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 47, "Cari Unvan2", "a_unvan2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 48, "Fatura Adresi 1. Satır", "a_fadres1", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 49, "Fatura Adresi 2. Satır", "a_fadres2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 50, "Fatura Adresi 3. Satır", "a_fadres3", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 51, "Cari F.Tel ", "a_ftel", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 52, "Cari F.Fax", "a_ffax", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 53, "Cari F.Gsm", "a_fgsm", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 54, "Cari F.Sehir", "a_fsehir", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 55, "Cari F.Mail", "a_femail", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 56, "Cari F.Web", "a_fweb", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' The F columns (48 to 56) and the S columns (57 to 65) are parallel sets of nine: three
        ' address lines, then phone, fax, mobile, city, mail and web.
        DGV1.X_Kolon_Ekle("T", 57, "Cari S.Adr1", "a_sadres1", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 58, "Cari S.Adr2", "a_sadres2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 59, "Cari S.Adr3", "a_sadres3", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 60, "Cari S.Tel", "a_stel", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 61, "Cari S.Fax", "a_sfax", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 62, "Cari S.Gsm", "a_sgsm", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 63, "Cari S.Sehir", "a_ssehir", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 64, "Cari S.Mail", "a_semail", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 65, "Cari S.Web", "a_sweb", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 66, "Cari V.Da.", "a_vd", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 67, "Cari V.No", "a_vn", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 68, "Cari H.Tur", "a_htur", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 69, "Cari H.Grp.", "a_hgrp", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 70, "Cari RiskLim", "a_risklim", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 71, "Cari Risk", "a_risk", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 72, "Cari İsk.Meb.", "a_iskmeb", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 73, "Cari İsk.Or.", "a_iskoran", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 74, "Cari Cari Açıklama", "Cari_Aciklama", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' Cari Barkod binds the plain a_barkod, while the stock barcode uses the alias Stok_Barkod
        ' in column 95.
        DGV1.X_Kolon_Ekle("T", 75, "Cari Barkod", "a_barkod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' Value columns get the format "##,##0.#0". As a .NET custom numeric format, the final 0
        ' forces two decimals, so 1234.5 shows as 1,234.50 and 0 as 0.00. The group and decimal
        ' separators come from the current culture.
        DGV1.X_Kolon_Ekle("T", 76, "Cari Al.Bay.", "a_abakiye", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 77, "Cari Bo.Bak.", "a_bbakiye", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' a_bakiye gets the numeric arguments while a_bakiyetur in the next column does not, so
        ' only the amount is formatted.
        DGV1.X_Kolon_Ekle("T", 78, "Cari Bakiye.", "a_bakiye", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 79, "Cari Bak.Tür.", "a_bakiyetur", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 80, "Cari Ack.2", "a_ack2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' Customer groups 1 to 3 take the plain names a_grup1 to a_grup3. A DataTable cannot hold
        ' two columns with the same name, so stock groups 1 to 3 bind to Stok_Grup1 to Stok_Grup3
        ' in columns 100 to 102 instead.
        DGV1.X_Kolon_Ekle("T", 81, "Cari Grup1", "a_grup1", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 82, "Cari Grup2", "a_grup2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 83, "Cari Grup3", "a_grup3", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 84, "Cari Al.Vgün", "a_vguna", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 85, "Cari Sa.Vgün", "a_vguns", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 86, "Cari F.İs.Tel", "a_fistel1", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 87, "Cari F.Gsm2", "a_fgsm2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 88, "Cari F.İs.Tel1", "a_fistel1", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 89, "Cari F.İs.Tel2", "a_fistel2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' The two foreign-currency columns get the same "0", "##,##0.#0" and 4 arguments as the
        ' other amount columns.
        DGV1.X_Kolon_Ekle("T", 90, "Cari Dev.Borç", "a_dborc", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 91, "Cari Dev.Alacak", "a_dalacak", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' Columns 92 to 121 show stock-card fields, some under aliases (Stok_Tur, Stok_Barkod,
        ' Stok_Grup1 to Stok_Grup3) and the rest under their plain names.
        DGV1.X_Kolon_Ekle("T", 92, "Stok Birim", "a_birim", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 93, "Stok Tür", "Stok_Tur", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 94, "Stok ÖzelKod", "a_okod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 95, "Stok Barkod", "Stok_Barkod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' a_giren and a_cikan are stock quantities without a numeric format, as are G_Top and
        ' C_Top at the end.
        DGV1.X_Kolon_Ekle("T", 96, "Stok Giren", "a_giren", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 97, "Stok Çıkan", "a_cikan", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' Of all 127 columns, 13 get the numeric set of arguments: 76 to 78, 90 and 91, 98 and 99,
        ' and 103 to 108.
        DGV1.X_Kolon_Ekle("T", 98, "Stok Al.Fiy.", "a_afiyat", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 99, "Stok Sat.Fiy.", "a_sfiyat", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 100, "Stok Grup 1", "Stok_Grup1", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 101, "Stok Grup 2", "Stok_Grup2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 102, "Stok Grup 3", "Stok_Grup3", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 103, "Stok Özel Fiy.1", "a_ofiyat1", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 104, "Stok Özel Fiy.2", "a_ofiyat2", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 105, "Stok Özel Fiy.3", "a_ofiyat3", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 106, "Stok Özel Fiy.4", "a_ofiyat4", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 107, "Stok Özel Fiy.5", "a_ofiyat5", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 108, "Stok Özel Fiy.6", "a_ofiyat6", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 109, "Stok Marka", "a_marka", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 110, "Stok Model", "a_model", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 111, "Stok Raf", "a_raf", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' Stock groups 4 to 6 keep the plain names a_grup4 to a_grup6, which no customer column in
        ' this grid uses; rapor_satis filters stok.a_grup4, a_grup5 and a_grup6 by these same
        ' names.
        DGV1.X_Kolon_Ekle("T", 112, "Stok Grup 4", "a_grup4", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 113, "Stok Grup 5", "a_grup5", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 114, "Stok Grup 6", "a_grup6", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 115, "Stok Ak/Pas", "a_akpas", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' The size, weight, color and lifetime fields bind the a_x names as they are, with no
        ' numeric format.
        DGV1.X_Kolon_Ekle("T", 116, "Stok En", "a_xen", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 117, "Stok Boy", "a_xboy", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 118, "Stok Yük", "a_xyuk", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 119, "Stok Agır", "a_xagir", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 120, "Stok Renk", "a_xrenk", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 121, "Stok Ür.Sür.", "a_xursur", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' Per_Kodu and Per_Adi are aliases, because a_kod and a_adi are already bound in columns
        ' 16 and 17 and one DataTable cannot hold those names twice.
        DGV1.X_Kolon_Ekle("T", 122, "Pers.Kodu", "Per_Kodu", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 123, "Pers.Adı", "Per_Adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' Depo Adı appears twice: column 18 binds Depo_Adi and this column binds a_ambar_adi, so
        ' which one fills depends on the name the query gives the warehouse.
        DGV1.X_Kolon_Ekle("T", 124, "Depo Adı", "a_ambar_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' G_Top and C_Top get the empty format arguments of the text columns, not the numeric set
        ' used by the 13 amount columns.
        DGV1.X_Kolon_Ekle("T", 125, "Giriş Miktar Toplamı", "G_Top", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' Column 126 is the last number, so a column added after it takes 127 and no earlier
        ' number changes.
        DGV1.X_Kolon_Ekle("T", 126, "Çıkı Miktar Toplamı", "C_Top", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        ' This call stays last so that all 127 columns exist when it runs.
        DGV1.X_Tasarim_Yukle()
    End Sub
End Class
