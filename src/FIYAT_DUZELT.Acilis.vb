' Sets up a form whose controls choose a target price field, an arithmetic operator with a value,
' a source price, date ranges, stock groups, warehouses and attributes. The Load handler fills
' these controls in one pass. Fixed option lists are built inline. Brand, group, document-type,
' warehouse and attribute lists are read from tables named by the KUL.tfrm or KUL.tper prefix, and
' each query's rows are read back with NULA by row index. The account lists are linked into a
' chain through T_ENT_GIT. Lisan_Yukle runs last, after every control has its items. A separate
' public helper fills any passed combo box from the odetur table.
Imports System.Windows.Forms
Imports System.Globalization.CultureInfo
Imports eyaz
Imports System.Drawing
Imports ELisansController.ELisansControl
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTreeList
Imports System.Data
Imports System.Xml.XPath
Partial Public Class FIYAT_DUZELT
    Inherits Form


    ''' <summary>
    ''' Runs once per form instance, on Load. Dt is reused for each simple lookup query, so each
    ''' loop must finish with one result before the next query replaces it.
    ''' </summary>
    Private Sub FIYAT_DUZELT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim L_Sql As String = ""
        Dim Dt As New DataTable
        Dim Dt2 As New DataTable
        Dim Dt3 As New DataTable
        Dim ix As Integer = 0

        Dim Dt_Oz As DataTable
        XTGrid1_Yukle()

        'Tarihler
        TbTarih1.TextBox1.Text = TTAR.TARIH
        ' All four date boxes and the two Ttextbox controls further down start from the same
        ' TTAR.TARIH value.
        TbTarih2.TextBox1.Text = TTAR.TARIH
        TbTarih3.TextBox1.Text = TTAR.TARIH
        TbTarih4.TextBox1.Text = TTAR.TARIH

        ' On both group selectors, Calis and Birlikte are set before Calistir is called, so
        ' Calistir sees these values.
        SGruplar1.Calis = True : SGruplar1.Birlikte = False : SGruplar1.Calistir()
        SGruplar2.Calis = True : SGruplar2.Birlikte = False : SGruplar2.Calistir()

        'listboxlarda kullanılacak kolonlar atanyor
        HL_LISTE1.T_BASLIK.Text = Sozlukde_Bul("Alımlar Hesabı", L_LISAN)
        ' Each account list gets the "HPLAN_Y" tag and a T_ENT_GIT pointing to the next list. This
        ' gives the chain 1, 2, 5, 4, 7, 11, 10, 9, 8, 6, which does not follow the numeric order
        ' of the control names.
        HL_LISTE1.T_BASLIK.Tag = "HPLAN_Y"
        HL_LISTE1.T_ENT_GIT = HL_LISTE2

        HL_LISTE2.T_BASLIK.Text = Sozlukde_Bul("Satışlar Hesabı", L_LISAN)
        HL_LISTE2.T_BASLIK.Tag = "HPLAN_Y"
        HL_LISTE2.T_ENT_GIT = HL_LISTE5

        HL_LISTE5.T_BASLIK.Text = Sozlukde_Bul("Üretimden Giriş", L_LISAN)
        HL_LISTE5.T_BASLIK.Tag = "HPLAN_Y"
        HL_LISTE5.T_ENT_GIT = HL_LISTE4

        HL_LISTE4.T_BASLIK.Text = Sozlukde_Bul("Alım iadeleri", L_LISAN)
        HL_LISTE4.T_BASLIK.Tag = "HPLAN_Y"
        HL_LISTE4.T_ENT_GIT = HL_LISTE7

        HL_LISTE7.T_BASLIK.Text = Sozlukde_Bul("Diğer Girişler", L_LISAN)
        HL_LISTE7.T_BASLIK.Tag = "HPLAN_Y"
        HL_LISTE7.T_ENT_GIT = HL_LISTE11

        HL_LISTE11.T_BASLIK.Text = Sozlukde_Bul("Sarflar", L_LISAN)
        HL_LISTE11.T_BASLIK.Tag = "HPLAN_Y"
        HL_LISTE11.T_ENT_GIT = HL_LISTE10

        HL_LISTE10.T_BASLIK.Text = Sozlukde_Bul("Fireler", L_LISAN)
        HL_LISTE10.T_BASLIK.Tag = "HPLAN_Y"
        HL_LISTE10.T_ENT_GIT = HL_LISTE9

        HL_LISTE9.T_BASLIK.Text = Sozlukde_Bul("Satış İadeleri", L_LISAN)
        HL_LISTE9.T_BASLIK.Tag = "HPLAN_Y"
        HL_LISTE9.T_ENT_GIT = HL_LISTE8

        HL_LISTE8.T_BASLIK.Text = Sozlukde_Bul("Alınan Fiyat Farkı", L_LISAN)
        HL_LISTE8.T_BASLIK.Tag = "HPLAN_Y"
        HL_LISTE8.T_ENT_GIT = HL_LISTE6

        ' HL_LISTE6 is the end of the chain and gets no T_ENT_GIT in this method.
        HL_LISTE6.T_BASLIK.Text = Sozlukde_Bul("Verilen Fiyat Farkı", L_LISAN)
        HL_LISTE6.T_BASLIK.Tag = "HPLAN_Y"

        HL_LISTE3.T_BASLIK.Text = Sozlukde_Bul("Cari Kodu", L_LISAN)
        ' HL_LISTE3 is tagged "CARI_Y" instead of "HPLAN_Y" and is not part of the T_ENT_GIT
        ' chain.
        HL_LISTE3.T_BASLIK.Tag = "CARI_Y"
        'stok işlemleri kısmında carilere cari sınıflarının eklenmesi istendiği için eklendi
        ComboBox11.ValueMember = "id" : ComboBox11.DisplayMember = "name"
        ' Only the member names are set here; no data source is assigned to ComboBox11 or ListBox1
        ' in this method.
        ListBox1.ValueMember = "id" : ListBox1.DisplayMember = "name"


        ComboBox24.Items.Clear()
        ComboBox24.Items.Add(XL_Aktif)
        ComboBox24.Items.Add(XL_Pasif)
        ' ComboBox24 defaults to index 0 (XL_Aktif), while ComboBox28 just below defaults to index
        ' 1 (XL_Pasif).
        ComboBox24.SelectedIndex = 0

        ComboBox28.Items.Clear()
        ComboBox28.Items.Add(XL_Aktif)
        ComboBox28.Items.Add(XL_Pasif)
        ComboBox28.SelectedIndex = 1

        ' No items are added to ComboBox23 here, so it must already have at least one item, or
        ' setting index 0 throws ArgumentOutOfRangeException.
        ComboBox23.SelectedIndex = 0

        Dim _Dt_Uretim As New DataTable
        _Dt_Uretim.Columns.Add("a_id", GetType(Integer))
        _Dt_Uretim.Columns.Add("a_adi", GetType(String))
        ' Rows.Add with an array maps values by column position, so 1 pairs with XL_Evet and 0
        ' with XL_Hayir.
        _Dt_Uretim.Rows.Add({1, XL_Evet})
        _Dt_Uretim.Rows.Add({0, XL_Hayir})
        CB_Uretim.ValueMember = "a_id" : CB_Uretim.DisplayMember = "a_adi"
        ' ValueMember and DisplayMember are set before DataSource, so the binding uses a_id as the
        ' value and a_adi as the text.
        CB_Uretim.DataSource = _Dt_Uretim

        Dim _Dt_Uretim1 As New DataTable
        _Dt_Uretim1.Columns.Add("a_id", GetType(Integer))
        _Dt_Uretim1.Columns.Add("a_adi", GetType(String))
        _Dt_Uretim1.Rows.Add({1, XL_Evet})
        _Dt_Uretim1.Rows.Add({0, XL_Hayir})
        ' The third row adds the value 2 for XL_Tumu, so this combo has one more choice than
        ' CB_Uretim.
        _Dt_Uretim1.Rows.Add({2, XL_Tumu})
        'Üretimden Giriş
        CB_Uretim1.ValueMember = "a_id" : CB_Uretim1.DisplayMember = "a_adi"
        CB_Uretim1.DataSource = _Dt_Uretim1
        ' SelectedValue works only after DataSource is bound. The value 2 selects the XL_Tumu row
        ' added above.
        CB_Uretim1.SelectedValue = 2

        ComboBox25.Items.Clear()
        ' Both combos are cleared, but only ComboBox19 is refilled in this method.
        ComboBox19.Items.Clear()

        L_Sql = ""
        L_Sql = "Select a_adi "
        L_Sql = L_Sql & " From " & KUL.tfrm & "marka"
        L_Sql = L_Sql & " Order By a_adi"
        Dt = SQL_TABLO(L_Sql, "T", False, False, False)
        ' The blank first entry is added before the brand names, so brand names start at index 1.
        ' No selection is set.
        ComboBox19.Items.Add("")
        For ix = 0 To Dt.Rows.Count - 1
            ComboBox19.Items.Add(NULA(Dt, ix, "a_adi"))
        Next

        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(Sozlukde_Bul("Alış Fiyatı", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Satış Fiyatı", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Ö.Fiyat1", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Ö.Fiyat2", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Ö.Fiyat3", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Ö.Fiyat4", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Ö.Fiyat5", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Ö.Fiyat6", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("26-İnt.Piy.Fiy. (Toptan)", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("27-İnt.Piy.Fiy. (Perakende)", L_LISAN))

        ' The order of Add calls fixes each entry's index. For example, index 8 is the "26-..."
        ' wholesale entry and index 9 is the "27-..." retail entry.
        ComboBox1.SelectedIndex = 0

        ComboBox2.Items.Clear()
        ComboBox2.Items.Add("(%)+")
        ComboBox2.Items.Add("(%)-")
        ComboBox2.Items.Add("+")
        ComboBox2.Items.Add("-")
        ComboBox2.Items.Add("*")
        ComboBox2.Items.Add("/")
        ' The six operators are kept as their literal symbols. Index 0, "(%)+", is the default.
        ComboBox2.SelectedIndex = 0

        ComboBox3.Items.Clear()

        ComboBox3.Items.Add(Sozlukde_Bul("Alış Fiyatı", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("Satış Fiyatı", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("Son Alış Fiyatı", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("Son Satış Fiyatı", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("Ortalama Alış Fiyatı", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("Ortalama Satış Fiyatı", L_LISAN))

        ComboBox3.Items.Add(Sozlukde_Bul("Ö.Fiyat1", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("Ö.Fiyat2", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("Ö.Fiyat3", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("Ö.Fiyat4", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("Ö.Fiyat5", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("Ö.Fiyat6", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("22-Ortalama Alış Birim Fiyat Kdvsiz", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("23-Ortalama Satış Birim Fiyat Kdvsiz", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("24-Ortalama Alış Birim Fiyat Kdvli", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("25-Ortalama Satış Birim Fiyat Kdvli", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("26-İnt.Piy.Fiy. (Toptan)", L_LISAN)) 'a_zonp0
        ComboBox3.Items.Add(Sozlukde_Bul("27-İnt.Piy.Fiy. (Perakende)", L_LISAN)) 'a_zonp1
        ComboBox3.Items.Add(Sozlukde_Bul("36-Stok Son Alış Net Fiyat", L_LISAN)) 'a_snaf
        ' "Değer" is added without Sozlukde_Bul. Counting the entries above (6+6+4+2+1), it sits
        ' at index 19 of 20 items.
        ComboBox3.Items.Add("Değer")
        ComboBox3.SelectedIndex = 0

        ComboBox7.Items.Add(XL_Fiyat00)
        ComboBox7.Items.Add(XL_Fiyat01)
        ComboBox7.Items.Add(XL_Fiyat02)
        ComboBox7.Items.Add(XL_Fiyat03)
        ComboBox7.Items.Add(XL_Fiyat04)
        ComboBox7.Items.Add(XL_Fiyat05)
        ComboBox7.Items.Add(XL_Fiyat06)
        ComboBox7.Items.Add(XL_Fiyat07)
        ComboBox7.Items.Add(XL_Fiyat08)
        ComboBox7.Items.Add(XL_Fiyat09)
        ComboBox7.Items.Add(XL_Fiyat10)
        ComboBox7.Items.Add(XL_Fiyat11)
        ComboBox7.Items.Add(XL_Fiyat12)
        ComboBox7.Items.Add(XL_Fiyat13)
        ComboBox7.Items.Add(XL_Fiyat14)
        ComboBox7.Items.Add(XL_Fiyat15)
        ComboBox7.Items.Add(XL_Fiyat16)
        ComboBox7.Items.Add(XL_Fiyat17)
        ComboBox7.Items.Add(XL_Fiyat18)
        ComboBox7.Items.Add(XL_Fiyat19)
        ComboBox7.Items.Add(XL_Fiyat20)
        ComboBox7.Items.Add(XL_Fiyat21)
        ComboBox7.Items.Add(XL_Fiyat22)
        ComboBox7.Items.Add(XL_Fiyat23)
        ComboBox7.Items.Add(XL_Fiyat24)
        ComboBox7.Items.Add(XL_Fiyat25)

        ' Items are added without clearing ComboBox7 or ComboBox8 first. ComboBox7 defaults to
        ' index 1 (XL_Fiyat01) and ComboBox8 to index 0 (XL_Fiyat00), out of 26 entries each.
        ComboBox7.SelectedIndex = 1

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

        ComboBox8.SelectedIndex = 0

        ' TextBox11 and TextBox12 both start at "0".
        TextBox11.Text = "0"
        Ttextbox1.TextBox1.Text = TTAR.TARIH
        Ttextbox2.TextBox1.Text = TTAR.TARIH

        ComboBox6.Items.Clear()
        ComboBox6.Items.Add(Sozlukde_Bul("Ekleme Tarihi", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Düzeltme Tarihi", L_LISAN))

        ComboBox6.SelectedIndex = 0

        ComboBox9.Items.Clear()
        ComboBox9.Items.Add(Sozlukde_Bul("Alış Fiyatı", L_LISAN))
        ComboBox9.Items.Add(Sozlukde_Bul("Satış Fiyatı", L_LISAN))

        ComboBox9.SelectedIndex = 0

        ComboBox10.Items.Clear()
        ComboBox10.Items.Add("=")
        ComboBox10.Items.Add(">=")
        ComboBox10.Items.Add("<=")
        ComboBox10.Items.Add("<>")
        ComboBox10.Items.Add(">")
        ComboBox10.Items.Add("<")
        ' ComboBox10, ComboBox21 and ComboBox16 get the same six comparison operators in the same
        ' order, each defaulting to "=".
        ComboBox10.SelectedIndex = 0

        TextBox12.Text = "0"

        ComboBox21.Items.Clear()
        ComboBox21.Items.Add("=")
        ComboBox21.Items.Add(">=")
        ComboBox21.Items.Add("<=")
        ComboBox21.Items.Add("<>")
        ComboBox21.Items.Add(">")
        ComboBox21.Items.Add("<")
        ComboBox21.SelectedIndex = 0

        ComboBox12.Items.Clear()
        ComboBox12.Items.Add("STOK.CSV")
        ComboBox12.Items.Add("STOK.DAT")
        ' The two file-name entries are literal text and are not passed through Sozlukde_Bul.
        ComboBox12.SelectedIndex = 0

        ComboBox13.Items.Clear()
        ComboBox13.Items.Add(Sozlukde_Bul("Stok Adı", L_LISAN))
        ComboBox13.Items.Add(Sozlukde_Bul("Stok Kodu", L_LISAN))
        ComboBox13.Items.Add(Sozlukde_Bul("Stok Barkodu", L_LISAN))
        ComboBox13.Items.Add(Sozlukde_Bul("Stok Özel Kodu", L_LISAN))
        ComboBox13.Items.Add(Sozlukde_Bul("Stok Ana Grubu", L_LISAN))
        ComboBox13.Items.Add(Sozlukde_Bul("Stok Birimi", L_LISAN))
        ComboBox13.Items.Add(Sozlukde_Bul("Alış Kdv Oranı", L_LISAN))
        ComboBox13.Items.Add(Sozlukde_Bul("Satış Kdv Oranı", L_LISAN))

        ComboBox13.Items.Add(Sozlukde_Bul("Alış Fiyatı", L_LISAN))
        ComboBox13.Items.Add(Sozlukde_Bul("Satış Fiyatı", L_LISAN))
        ComboBox13.Items.Add(Sozlukde_Bul("Ö.Fiyat1", L_LISAN))
        ComboBox13.Items.Add(Sozlukde_Bul("Ö.Fiyat2", L_LISAN))
        ComboBox13.Items.Add(Sozlukde_Bul("Ö.Fiyat3", L_LISAN))
        ComboBox13.Items.Add(Sozlukde_Bul("Ö.Fiyat4", L_LISAN))
        ComboBox13.Items.Add(Sozlukde_Bul("Ö.Fiyat5", L_LISAN))
        ComboBox13.Items.Add(Sozlukde_Bul("Ö.Fiyat6", L_LISAN))


        ' ComboBox13 holds 16 entries: 8 stock fields followed by 8 price fields, starting at the
        ' stock-name text.
        ComboBox13.SelectedIndex = 0

        ComboBox17.Items.Clear()
        ComboBox17.Items.Add("E")
        ComboBox17.Items.Add("H")
        ComboBox17.SelectedIndex = 0

        '-----listeleri dolduruyorum
        'grup 5
        L_Sql = ""
        L_Sql = "Select a_adi"
        L_Sql = L_Sql & " From " & KUL.tfrm & "stokgrup5"
        L_Sql = L_Sql & " Order By a_adi"
        ' Unlike the brand list, the group 5, 6 and 7 lists get no blank first entry, and their
        ' items are cleared only after the query returns.
        Dt = SQL_TABLO(L_Sql, "T", False, False, False)
        ComboBox4.Items.Clear()
        For ix = 0 To Dt.Rows.Count - 1
            ComboBox4.Items.Add(NULA(Dt, ix, "a_adi"))
        Next
        'grup 6
        L_Sql = ""
        L_Sql = "Select a_adi"
        L_Sql = L_Sql & " From " & KUL.tfrm & "stokgrup6"
        L_Sql = L_Sql & " Order By a_adi"
        Dt = SQL_TABLO(L_Sql, "T", False, False, False)
        ComboBox5.Items.Clear()
        For ix = 0 To Dt.Rows.Count - 1
            ComboBox5.Items.Add(NULA(Dt, ix, "a_adi"))
        Next
        'grup 7
        L_Sql = ""
        L_Sql = "Select a_adi"
        L_Sql = L_Sql & " From " & KUL.tfrm & "stokgrup7"
        L_Sql = L_Sql & " Order By a_adi"
        Dt = SQL_TABLO(L_Sql, "T", False, False, False)
        ComboBox14.Items.Clear()
        For ix = 0 To Dt.Rows.Count - 1
            ComboBox14.Items.Add(NULA(Dt, ix, "a_adi"))
        Next

        'KUTU LİSTELERİNİ DOLDUR
        'KUTU 1 DOLDUR
        Dim LDT1 As New DataTable
        L_Sql = "Select a_id, a_adi"
        L_Sql = L_Sql & " From " & KUL.tper & "maxid"
        ' The a_tur filter uses N'' literals and reads from the KUL.tper-prefixed maxid table, not
        ' a KUL.tfrm table.
        L_Sql = L_Sql & " WHERE (a_tur IN (N'DEPO', N'DEPO1', N'SCFAT', N'SCFIS', N'SCIRS', N'SGFAT', N'SGFIS', N'SGIRS'))"
        L_Sql = L_Sql & " Order By a_adi"
        LDT1 = SQL_TABLO(L_Sql, "T", False, False, False)
        ' CbMs1 receives a_id as value and a_adi as text, with the last argument False. CbMs2
        ' further down is given True.
        CbMs1.Ekle_Data(LDT1, "a_id", "a_adi", False)

        ComboBox15.Items.Add("Satış İskontosu")
        ComboBox15.Items.Add("Alış İskontosu")
        ComboBox15.Items.Add("Özel Fiyat (1) İskontosu")
        ComboBox15.Items.Add("Özel Fiyat (2) İskontosu")
        ComboBox15.Items.Add("Özel Fiyat (3) İskontosu")
        ComboBox15.Items.Add("Özel Fiyat (4) İskontosu")
        ComboBox15.Items.Add("Özel Fiyat (5) İskontosu")
        ComboBox15.Items.Add("Özel Fiyat (6) İskontosu")
        ComboBox15.Items.Add("İntr.Peş.Fiy.  İskontosu")
        ComboBox15.Items.Add("İntr.Vad.Fiy.  İskontosu")
        ' ComboBox15 and ComboBox18 share their first eight labels. Only the last two labels
        ' differ, and none of these labels go through Sozlukde_Bul.
        ComboBox15.SelectedIndex = 0

        ComboBox18.Items.Add("Satış İskontosu")
        ComboBox18.Items.Add("Alış İskontosu")
        ComboBox18.Items.Add("Özel Fiyat (1) İskontosu")
        ComboBox18.Items.Add("Özel Fiyat (2) İskontosu")
        ComboBox18.Items.Add("Özel Fiyat (3) İskontosu")
        ComboBox18.Items.Add("Özel Fiyat (4) İskontosu")
        ComboBox18.Items.Add("Özel Fiyat (5) İskontosu")
        ComboBox18.Items.Add("Özel Fiyat (6) İskontosu")
        ComboBox18.Items.Add("İnt.Sat.Fiy. (Toptan)    İskontosu")
        ComboBox18.Items.Add("İnt.Sat.Fiy. (Perakende) İskontosu")
        ComboBox18.SelectedIndex = 0

        ComboBox16.Items.Clear()
        ComboBox16.Items.Add("=")
        ComboBox16.Items.Add(">=")
        ComboBox16.Items.Add("<=")
        ComboBox16.Items.Add("<>")
        ComboBox16.Items.Add(">")
        ComboBox16.Items.Add("<")
        ComboBox16.SelectedIndex = 0


        CBB_Barkod.Items.Clear()
        CBB_Barkod.Items.Add("")
        CBB_Barkod.Items.Add("EAN8")
        CBB_Barkod.Items.Add("EAN13")
        CBB_Barkod.Items.Add("EAN14")

        CBB_Barkod1.Items.Clear()
        CBB_Barkod1.Items.Add("")
        CBB_Barkod1.Items.Add("EAN8")
        CBB_Barkod1.Items.Add("EAN13")
        ' Each of the three barcode combos gets a blank first entry followed by three barcode
        ' types. No selection is set.
        CBB_Barkod1.Items.Add("EAN14")

        CBB_Barkod2.Items.Clear()
        CBB_Barkod2.Items.Add("")
        CBB_Barkod2.Items.Add("EAN8")
        CBB_Barkod2.Items.Add("EAN13")
        CBB_Barkod2.Items.Add("EAN14")

        'Stok Aktif / Pasif
        ComboBox26.Items.Clear()
        ComboBox26.Items.Add(XL_Tumu)
        ComboBox26.Items.Add(XL_Aktif)
        ComboBox26.Items.Add(XL_Pasif)

        ' Val returns 0 for text that does not start with a number, so a missing or non-numeric
        ' "064" parameter gives 0.
        Dim KayitArama As Integer = CInt(Val(Parametre(-1, "064")))

        ' The combo has three entries (indexes 0 to 2), so any other value is reset to 0. For
        ' example, a parameter of 5 selects XL_Tumu, and a parameter of 2 selects XL_Pasif.
        If KayitArama > 2 Or KayitArama < 0 Then KayitArama = 0

        ComboBox26.SelectedIndex = KayitArama


        'STOK DEPOYA BAĞLI RESMİ DEPO
        Dim dtDepo As New DataTable
        ' The joins go from the user's branch links to the branches, then to the branch
        ' warehouses, then to the warehouse records. KUL.KOD is concatenated straight into the
        ' WHERE clause.
        L_Sql = "SELECT  AMB.a_id,   AMB.a_adi"
        L_Sql = L_Sql & " FROM "
        L_Sql = L_Sql & " " & KUL.tfrm & "sube_kul AS SBK INNER JOIN"
        L_Sql = L_Sql & " " & KUL.tfrm & "sube AS SB ON SBK.a_subeid = SB.a_id INNER JOIN"
        L_Sql = L_Sql & " " & KUL.tfrm & "sube_depo AS SBD ON SB.a_id = SBD.a_subeid INNER JOIN"
        L_Sql = L_Sql & " " & KUL.tfrm & "ambar AS AMB ON SBD.a_depoid = AMB.a_id"
        L_Sql = L_Sql & " WHERE(SBK.a_userid = " & KUL.KOD & ")"
        ' GROUP BY collapses a warehouse linked to several of the user's branches into one row.
        L_Sql = L_Sql & " GROUP BY  AMB.a_id,   AMB.a_adi"

        ' This query runs through SQL_TABLO_2005 on B_SQL with four True flags, unlike the other
        ' lookups here, which use SQL_TABLO.
        dtDepo = SQL_TABLO_2005(B_SQL, L_Sql, "T", True, True, True, True)

        CbMs2.Ekle_Data(dtDepo, "a_id", "a_adi", True)

        ComboBox22.Items.Clear()
        ComboBox22.Items.Add("")
        For ix = 0 To dtDepo.Rows.Count - 1
            ' Each item's text is the Yasla result for the name (with 200 and "SOL") followed by
            ' the numeric id, so the id is carried inside the display text. The blank first entry
            ' means index 0 selects no warehouse.
            ComboBox22.Items.Add(Yasla(NULA(dtDepo, ix, "a_adi"), 200, "SOL") & NULN(dtDepo, ix, "a_id"))
        Next

        ' Only ComboBox4 gets a default selection, and only when the group 5 query returned rows.
        ' Setting index 0 on an empty list would throw.
        If ComboBox4.Items.Count <> 0 Then
            ComboBox4.SelectedIndex = 0
        End If

        '-----Öznitelikleri Dolduruyorum----

        Dt_Oz = New DataTable
        L_Sql = ""
        L_Sql = "Select a_id, a_adi"
        L_Sql = L_Sql & " From " & KUL.tfrm & "stok_oznitelik"
        L_Sql = L_Sql & " Order By a_adi"
        Dt_Oz = SQL_TABLO(L_Sql, "T", False, False, False)
        ' Both attribute selectors are filled from the same DataTable, with the same value and
        ' text columns.
        CbM_OzNitelik.Ekle_Data(Dt_Oz, "a_id", "a_adi", False)
        CBM_OzNitelik2.Ekle_Data(Dt_Oz, "a_id", "a_adi", False)


        Me.Location = New Point(0, 0)

        ' Runs after every control has its items, so whatever Lisan_Yukle does to Me sees the
        ' final contents.
        Lisan_Yukle("T-SET", Me)


    End Sub

    ''' <summary>
    ''' cb is passed ByRef, but only its contents are changed. Rows are ordered by a_id.
    ''' </summary>
    Public Sub odetur_doldur(ByRef cb As ComboBox)
        Dim L_Sql As String = ""
        Dim Dt As New DataTable
        Dim ior As Long = 0
        L_Sql = "SELECT a_id, a_adi FROM " & KUL.tfrm & "odetur ORDER BY a_id"
        Dt = SQL_TABLO(L_Sql, "T", False, False, False)
        ' When the odetur table is empty, LCD_doldur is skipped, so whatever cb already held is
        ' left unchanged.
        If Dt.Rows.Count > 0 Then
            LCD_doldur(Dt, "a_id", "a_adi", cb)
        End If
    End Sub


End Class
