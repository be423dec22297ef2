' Prepares a report form when it loads. It sets default text in the date and time filter boxes and
' lists six price choices. It then lays out columns for sixteen grids, one grid at a time: each
' grid gets its columns in index order through X_Kolon_Ekle, then X_Tasarim_Yukle, and seven of
' them then get a group panel caption. After the layouts, it reads currencies and a filtered list
' of rows from the database to fill CB_Doviz and CbMs2, fills CbMs1 through CbM_Sube_Doldur, and
' adds eleven fixed stock type entries to CBM_StkTur.
Imports System.Math
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Resources
Imports System.Security.Cryptography
Imports DevExpress.XtraEditors

Imports eyaz.LannolixList
Imports eyaz.LannolixQuery
Imports eyaz.eyazdll4
Imports eyaz.CS
Imports eyaz.LannolixGrid
Imports eyaz.LannolixGridView
Imports DevExpress.XtraBars
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid

Partial Class Rapor_Grafik
 Inherits System.Windows.Forms.Form

 ''' <summary>
 ''' Runs in the order written: filter defaults first, then grid layouts, then the combo boxes that
 ''' need the database. The grid layouts do no database work, so if SQL_TABLO throws in the later
 ''' steps, every grid already has its columns and only the combo filling stops.
 ''' </summary>
 Private Sub Rapor_Grafik_Load(sender As Object, e As EventArgs) Handles MyBase.Load
  ' a is reused as the SQL text buffer for each query below. dt receives the rows for CbMs2 and
  ' dt3 the currency rows.
  Dim a As String = ""
  Dim dt As New DataTable
  Dim dt2 As New DataTable
  Dim dt3 As New DataTable

  ' Both boxes get the same value from TTAR.TARIH(), so they start out equal.
  Ttextbox1.TextBox1.Text = TTAR.TARIH()
  Ttextbox2.TextBox1.Text = TTAR.TARIH()

  ' DateAdd subtracts seven days from the current date and time. The resulting Date is turned into
  ' text implicitly in the current culture's format, with the time part kept unless it is exactly
  ' midnight. Example: if the form loads on day 10 of a month at 14:30, both boxes show day 3 at
  ' 14:30.
  TbTarih1.TextBox1.Text = DateAdd(DateInterval.Day, -7, Now)
  TbTarih2.TextBox1.Text = DateAdd(DateInterval.Day, -7, Now)

  ' Clearing first keeps the list to exactly the six price labels added below, whatever the
  ' designer put in it.
  ComboBox10.Items.Clear()
  ComboBox10.Items.Add(XL_Fiyat01)
  ComboBox10.Items.Add(XL_Fiyat28)
  ComboBox10.Items.Add(XL_Fiyat29)
  ComboBox10.Items.Add(XL_Fiyat30)
  ComboBox10.Items.Add(XL_Fiyat31)
  ComboBox10.Items.Add(XL_Fiyat32)
  ' Index 0 picks XL_Fiyat01, so the first price label is selected when loading ends.
  ComboBox10.SelectedIndex = 0

  ' The two time defaults are plain text, running from one minute past midnight to 23:58.
  TbSaat1.TextBox1.Text = "00:01:00"
  TbSaat2.TextBox1.Text = "23:58:00"
  ' One bold 9-point Arial Font object is shared by every column of every grid below.
  Dim font As New Font("Arial", 9, FontStyle.Bold)
  ' Across all calls the arguments follow one pattern. They are the constant "T", a column index
  ' counting up from 0 without gaps, a caption, a field name, two widths, an empty string, a
  ' format string, a number, two flags, two colours, the sort mode and the shared font. The number
  ' is 4 on the numeric columns and 0 on the others. Id-like columns pass both widths as 0 and
  ' both flags as False. Here the stock id field is a_stok_id, while XGrid7 and XGrid8 use a_id.
  XGrid13.X_Kolon_Ekle("T", 0, "Stok.Id", "a_stok_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid13.X_Kolon_Ekle("T", 1, "Stok Kodu", "a_kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid13.X_Kolon_Ekle("T", 2, "Stok Adı", "a_adi", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid13.X_Kolon_Ekle("T", 3, "Barkodu", "a_barkod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  ' Read as a .NET custom numeric format, "##,##0.###" groups thousands, keeps at least one
  ' integer digit and shows up to three decimals. For example, 1234.5 shows as 1,234.5 and 0 as 0,
  ' with separators taken from the culture.
  XGrid13.X_Kolon_Ekle("T", 4, "Satış Miktarı", "x_miktop", 100, 100, "", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  ' "##,###.#0" forces exactly two decimals through its trailing 0 and forces no integer digit. So
  ' 1234.5 shows as 1,234.50 and 0.5 as .50.
  XGrid13.X_Kolon_Ekle("T", 5, "Satış Tutarı", "x_tuttop", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid13.X_Kolon_Ekle("T", 6, "Giren", "a_giren", 100, 100, "", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid13.X_Kolon_Ekle("T", 7, "Çıkan", "a_cikan", 100, 100, "", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid13.X_Kolon_Ekle("T", 8, "Kalan", "a_kalan", 100, 100, "", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid13.X_Kolon_Ekle("T", 9, "Stok Grup 1", "a_grup1", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid13.X_Kolon_Ekle("T", 10, "Stok Grup 2", "a_grup2", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid13.X_Kolon_Ekle("T", 11, "Stok Grup 3", "a_grup3", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid13.X_Kolon_Ekle("T", 12, "Stok Grup 4", "a_grup4", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid13.X_Kolon_Ekle("T", 13, "Stok Grup 5", "a_grup5", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid13.X_Kolon_Ekle("T", 14, "Stok Grup 6", "a_grup6", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  ' X_Tasarim_Yukle comes after the last X_Kolon_Ekle for this grid, and GroupPanelText is set
  ' only after it. Every grid below keeps the same order: columns, then X_Tasarim_Yukle, then any
  ' caption.
  XGrid13.X_Tasarim_Yukle()
  ' GroupPanelText is set on XGrid13, XGrid7, XGrid8, XGrid12, XGrid10, XGrid11 and XGrid9 only.
  ' The other nine grids keep whatever caption they already carry.
  XGrid13.GridView1.GroupPanelText = "En Çok Satılan 100 Ürün"

  ' XGrid7 gets twenty columns. Index 0 is hidden. Next come sales, return and net quantities,
  ' then the matching amounts, cost, profit and profit percent. Six stock group fields and two
  ' more stock fields close the layout.
  XGrid7.X_Kolon_Ekle("T", 0, "Stok.Id", "a_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid7.X_Kolon_Ekle("T", 1, "Stok Kodu", "a_kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid7.X_Kolon_Ekle("T", 2, "Stok Adı", "a_adi", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  ' "##,##0.##0" forces three decimals, so 12.5 shows as 12.500, whereas XGrid13's "##,##0.###"
  ' would show 12.5.
  XGrid7.X_Kolon_Ekle("T", 3, "Satış Miktar Toplamı", "SMikTop", 100, 100, "", "##,##0.##0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid7.X_Kolon_Ekle("T", 4, "İade Miktar Toplamı", "IMikTop", 100, 100, "", "##,##0.##0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid7.X_Kolon_Ekle("T", 5, "Net Miktar Toplamı", "NetMiktar", 100, 100, "", "##,##0.##0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid7.X_Kolon_Ekle("T", 6, "Satış Tutar Toplamı", "STutTop", 100, 100, "", "##,###.##0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid7.X_Kolon_Ekle("T", 7, "İade Tutar Toplamı", "ITutTop", 100, 100, "", "##,###.##0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid7.X_Kolon_Ekle("T", 8, "Net Tutar Toplamı", "NetSatis", 100, 100, "", "##,###.##0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid7.X_Kolon_Ekle("T", 9, "Maliyet Toplamı", "MALIYET", 100, 100, "", "##,###.##0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  ' KAR and KarYuzde both show two decimals. KarYuzde's "##,##0.#0" also keeps a leading integer
  ' digit, so 0.25 shows as 0.25 there, while KAR's "##,###.#0" shows it as .25.
  XGrid7.X_Kolon_Ekle("T", 10, "Kar", "KAR", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid7.X_Kolon_Ekle("T", 11, "Kar %", "KarYuzde", 100, 100, "", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid7.X_Kolon_Ekle("T", 12, "Stok Grup 1", "a_grup1", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid7.X_Kolon_Ekle("T", 13, "Stok Grup 2", "a_grup2", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid7.X_Kolon_Ekle("T", 14, "Stok Grup 3", "a_grup3", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid7.X_Kolon_Ekle("T", 15, "Stok Grup 4", "a_grup4", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid7.X_Kolon_Ekle("T", 16, "Stok Grup 5", "a_grup5", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid7.X_Kolon_Ekle("T", 17, "Stok Grup 6", "a_grup6", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid7.X_Kolon_Ekle("T", 18, "Stok Alternatif Adı", "a_aadi", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid7.X_Kolon_Ekle("T", 19, "Stok Özel Kodu", "a_okod", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid7.X_Tasarim_Yukle()
  XGrid7.GridView1.GroupPanelText = "Satış Karları"

  ' XGrid8 begins with stock identity, quantities in, out and remaining, and six group fields at
  ' indices 0 to 12. Prices and costs follow at indices 13 to 24.
  XGrid8.X_Kolon_Ekle("T", 0, "Stok.Id", "a_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 1, "Stok Kodu", "a_kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 2, "Stok Adı", "a_adi", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 3, "Barkodu", "a_barkod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 4, "Giren", "a_giren", 100, 100, "", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 5, "Çıkan", "a_cikan", 100, 100, "", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 6, "Kalan", "a_kalan", 100, 100, "", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 7, "Stok Grup 1", "a_grup1", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 8, "Stok Grup 2", "a_grup2", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 9, "Stok Grup 3", "a_grup3", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 10, "Stok Grup 4", "a_grup4", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 11, "Stok Grup 5", "a_grup5", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 12, "Stok Grup 6", "a_grup6", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)

  ' Indices 13 to 20 hold the buy price, the sell price and six special prices, all with the same
  ' up-to-three-decimal format.
  XGrid8.X_Kolon_Ekle("T", 13, "Alış Fiyatı", "a_afiyat", 100, 100, "", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 14, "Satış Fiyatı", "a_sfiyat", 100, 100, "", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 15, "Özel Fiyat 1", "a_ofiyat1", 100, 100, "", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 16, "Özel Fiyat 2", "a_ofiyat2", 100, 100, "", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 17, "Özel Fiyat 3", "a_ofiyat3", 100, 100, "", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 18, "Özel Fiyat 4", "a_ofiyat4", 100, 100, "", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 19, "Özel Fiyat 5", "a_ofiyat5", 100, 100, "", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 20, "Özel Fiyat 6", "a_ofiyat6", 100, 100, "", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)

  ' The cost columns pair captions with field names that do not echo them, such as a_mailkgilkc
  ' under FIFO. Changing a caption does not change the field it shows, and the reverse holds too.
  XGrid8.X_Kolon_Ekle("T", 21, "FIFO", "a_mailkgilkc", 100, 100, "", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 22, "Ağrlıklı Ortalama Maliyeti", "a_mayuragort", 100, 100, "", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 23, "Üretim Maliyeti", "a_mauretim", 100, 100, "", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid8.X_Kolon_Ekle("T", 24, "Yürüyen Ağırlıklı Ortalama Maliyeti", "a_maagort", 100, 100, "", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)

  ' Runs only after all twenty-five XGrid8 columns, indices 0 to 24, have been added.
  XGrid8.X_Tasarim_Yukle()
  XGrid8.GridView1.GroupPanelText = "Satılmayan Ürünler"

  ' In XGrid12, indices 0, 1, 2, 5, 13 and 14 are zero-width with both flags False. They carry the
  ' record type and id, the bank id, the account id, and the invoice type and id. The visible
  ' columns hold bank and account code and name, the operation and document numbers, date, note,
  ' amount and user.
  XGrid12.X_Kolon_Ekle("T", 0, "Fiş.Tur", "a_tur", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid12.X_Kolon_Ekle("T", 1, "Fiş.Id", "a_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid12.X_Kolon_Ekle("T", 2, "Banka.Id", "a_banka_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid12.X_Kolon_Ekle("T", 3, "Banka Kodu", "Banka_Kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid12.X_Kolon_Ekle("T", 4, "Banka Adı", "Banka_Adi", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid12.X_Kolon_Ekle("T", 5, "Cari.Id", "a_ref_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid12.X_Kolon_Ekle("T", 6, "Cari Kodu", "Cari_Kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid12.X_Kolon_Ekle("T", 7, "Cari Adı", "Cari_Adi", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid12.X_Kolon_Ekle("T", 8, "İşl.Nosu", "a_islemno", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid12.X_Kolon_Ekle("T", 9, "Blg.Nosu", "a_belgeno", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  ' Date columns pass 80 and 120 as their two widths instead of an equal pair, and use the
  ' day.month.year format "dd.MM.yyyy".
  XGrid12.X_Kolon_Ekle("T", 10, "Tarih", "a_tarih", 80, 120, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid12.X_Kolon_Ekle("T", 11, "Açıklama", "a_ack", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid12.X_Kolon_Ekle("T", 12, "Tutarı", "a_mebla", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid12.X_Kolon_Ekle("T", 13, "Fat.Tur", "a_ftur", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid12.X_Kolon_Ekle("T", 14, "Fat.Id", "a_fid", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid12.X_Kolon_Ekle("T", 15, "Kullanıcı Adı", "KULLANICI", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid12.X_Tasarim_Yukle()
  XGrid12.GridView1.GroupPanelText = "Açık Hesap Banka Tahsilatları"

  ' XGrid10 repeats the XGrid12 layout index for index. Only indices 2 to 4 differ, holding
  ' cash-box (Kasa) fields in place of bank fields, and the caption set at the end differs too.
  XGrid10.X_Kolon_Ekle("T", 0, "Fiş.Tur", "a_tur", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid10.X_Kolon_Ekle("T", 1, "Fiş.Id", "a_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid10.X_Kolon_Ekle("T", 2, "Kasa.Id", "a_kasa_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid10.X_Kolon_Ekle("T", 3, "Kasa Kodu", "Kasa_Kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid10.X_Kolon_Ekle("T", 4, "Kasa Adı", "Kasa_Adi", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid10.X_Kolon_Ekle("T", 5, "Cari.Id", "a_ref_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid10.X_Kolon_Ekle("T", 6, "Cari Kodu", "Cari_Kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid10.X_Kolon_Ekle("T", 7, "Cari Adı", "Cari_Adi", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid10.X_Kolon_Ekle("T", 8, "İşl.Nosu", "a_islemno", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid10.X_Kolon_Ekle("T", 9, "Blg.Nosu", "a_belgeno", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid10.X_Kolon_Ekle("T", 10, "Tarih", "a_tarih", 80, 120, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid10.X_Kolon_Ekle("T", 11, "Açıklama", "a_ack", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid10.X_Kolon_Ekle("T", 12, "Tutarı", "a_mebla", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid10.X_Kolon_Ekle("T", 13, "Fat.Tur", "a_ftur", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid10.X_Kolon_Ekle("T", 14, "Fat.Id", "a_fid", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid10.X_Kolon_Ekle("T", 15, "Kullanıcı Adı", "KULLANICI", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid10.X_Tasarim_Yukle()
  XGrid10.GridView1.GroupPanelText = "Açık Hesap Kasa Tahsilatları"

  ' XGrid11 and XGrid9 get identical twelve-column layouts and differ only in the caption set
  ' after X_Tasarim_Yukle. KAPANAN and KALAN sit beside the slip total a_tuttop, and all three use
  ' the two-decimal amount format.
  XGrid11.X_Kolon_Ekle("T", 0, "Fiş.Tur", "a_tur", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid11.X_Kolon_Ekle("T", 1, "Fiş.Id", "a_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid11.X_Kolon_Ekle("T", 2, "İşl.Nosu", "a_kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid11.X_Kolon_Ekle("T", 3, "Blg.Nosu", "a_bno", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid11.X_Kolon_Ekle("T", 4, "Tarih", "a_tarih", 80, 120, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid11.X_Kolon_Ekle("T", 5, "Cari Kodu", "CAR_KOD", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid11.X_Kolon_Ekle("T", 6, "Cari Adı", "CAR_ADI", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid11.X_Kolon_Ekle("T", 7, "Depo Adı", "DEPO_ADI", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid11.X_Kolon_Ekle("T", 8, "Kullanıcı Adı", "KULLANICI", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  ' a_tuttop, KAPANAN and KALAN are the only numeric columns in this layout. Indices 0 and 1 stay
  ' hidden, as in XGrid9.
  XGrid11.X_Kolon_Ekle("T", 9, "Fiş Tutarı", "a_tuttop", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid11.X_Kolon_Ekle("T", 10, "Kapanan Tutarı", "KAPANAN", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid11.X_Kolon_Ekle("T", 11, "Kalan Tutarı", "KALAN", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid11.X_Tasarim_Yukle()
  XGrid11.GridView1.GroupPanelText = "Tamamı Açık Satışlar"

  XGrid9.X_Kolon_Ekle("T", 0, "Fiş.Tur", "a_tur", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid9.X_Kolon_Ekle("T", 1, "Fiş.Id", "a_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid9.X_Kolon_Ekle("T", 2, "İşl.Nosu", "a_kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid9.X_Kolon_Ekle("T", 3, "Blg.Nosu", "a_bno", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid9.X_Kolon_Ekle("T", 4, "Tarih", "a_tarih", 80, 120, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid9.X_Kolon_Ekle("T", 5, "Cari Kodu", "CAR_KOD", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid9.X_Kolon_Ekle("T", 6, "Cari Adı", "CAR_ADI", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid9.X_Kolon_Ekle("T", 7, "Depo Adı", "DEPO_ADI", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid9.X_Kolon_Ekle("T", 8, "Kullanıcı Adı", "KULLANICI", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid9.X_Kolon_Ekle("T", 9, "Fiş Tutarı", "a_tuttop", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid9.X_Kolon_Ekle("T", 10, "Kapanan Tutarı", "KAPANAN", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid9.X_Kolon_Ekle("T", 11, "Kalan Tutarı", "KALAN", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid9.X_Tasarim_Yukle()
  XGrid9.GridView1.GroupPanelText = "Kısmi Açık Satışlar"

  ' XGrid6 has no hidden id column at index 0: the visible branch name comes first and the hidden
  ' record type second. Its Adet column passes 4 with an empty format string, so no number format
  ' is given for it.
  XGrid6.X_Kolon_Ekle("T", 0, "Şube Adı", "a_adi", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid6.X_Kolon_Ekle("T", 1, "Fiş.Tur", "a_tur", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid6.X_Kolon_Ekle("T", 2, "Fiş Adı", "Fis_Adi", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid6.X_Kolon_Ekle("T", 3, "Adet", "adet", 100, 100, "", "", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid6.X_Kolon_Ekle("T", 4, "Satış Tutar", "toplam", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid6.X_Kolon_Ekle("T", 5, "İade Tutar", "itoplam", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  ' Ort uses the same two-decimal format as the two amount columns before it.
  XGrid6.X_Kolon_Ekle("T", 6, "Poşet Ortalama", "Ort", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid6.X_Tasarim_Yukle()

  ' XGrid16, XGrid15 and XGrid14 match XGrid5, XGrid4 and XGrid3 in field names and indices. They
  ' use "Ödeme" where the others use "Tahsilat" in captions.
  XGrid16.X_Kolon_Ekle("T", 0, "Ref.Id", "a_refid", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid16.X_Kolon_Ekle("T", 1, "Ref.Adı", "a_adi", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid16.X_Kolon_Ekle("T", 2, "Ödeme", "Tahsilat", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid16.X_Tasarim_Yukle()

  ' XGrid15, like XGrid4, has only two columns, a type field a_evrak and the Tahsilat amount.
  XGrid15.X_Kolon_Ekle("T", 0, "Ödeme Türü", "a_evrak", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid15.X_Kolon_Ekle("T", 1, "Ödeme", "Tahsilat", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid15.X_Tasarim_Yukle()

  ' The Tarih column here passes "dd.MM.yyyy" as its format.
  XGrid14.X_Kolon_Ekle("T", 0, "Şube Id", "a_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid14.X_Kolon_Ekle("T", 1, "Tarih", "a_tarih", 80, 120, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid14.X_Kolon_Ekle("T", 2, "Şube Adı", "a_adi", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid14.X_Kolon_Ekle("T", 3, "Ödeme", "toplam", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid14.X_Tasarim_Yukle()

  XGrid5.X_Kolon_Ekle("T", 0, "Ref.Id", "a_refid", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid5.X_Kolon_Ekle("T", 1, "Ref.Adı", "a_adi", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid5.X_Kolon_Ekle("T", 2, "Tahsilat", "Tahsilat", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid5.X_Tasarim_Yukle()

  XGrid4.X_Kolon_Ekle("T", 0, "Tahsilat Türü", "a_evrak", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid4.X_Kolon_Ekle("T", 1, "Tahsilat", "Tahsilat", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid4.X_Tasarim_Yukle()

  ' XGrid3 passes an empty format string for a_tarih, while XGrid14 and XGrid1 pass "dd.MM.yyyy"
  ' for the same field.
  XGrid3.X_Kolon_Ekle("T", 0, "Şube Id", "a_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid3.X_Kolon_Ekle("T", 1, "Tarih", "a_tarih", 80, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid3.X_Kolon_Ekle("T", 2, "Şube Adı", "a_adi", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid3.X_Kolon_Ekle("T", 3, "Tahsilat", "toplam", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid3.X_Tasarim_Yukle()

  ' XGrid2 has no hidden column. It shows a_grup1 with three amount columns: a_stoplam, a_itoplam
  ' and a_toplam.
  XGrid2.X_Kolon_Ekle("T", 0, "Ürün Grubu", "a_grup1", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid2.X_Kolon_Ekle("T", 1, "Satış Tutar", "a_stoplam", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid2.X_Kolon_Ekle("T", 2, "İade Tutar", "a_itoplam", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid2.X_Kolon_Ekle("T", 3, "Tutar", "a_toplam", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid2.X_Tasarim_Yukle()

  ' XGrid1 has sales, return and turnover (Ciro) amounts per branch and date. Its amount fields
  ' stoplam, itoplam and ctoplam carry no a_ prefix, unlike XGrid2's.
  XGrid1.X_Kolon_Ekle("T", 0, "Şube Id", "a_id", 0, 0, "", "", 0, False, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid1.X_Kolon_Ekle("T", 1, "Tarih", "a_tarih", 80, 120, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid1.X_Kolon_Ekle("T", 2, "Şube Adı", "a_adi", 120, 120, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid1.X_Kolon_Ekle("T", 3, "Satış Tutar", "stoplam", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid1.X_Kolon_Ekle("T", 4, "İade Tutar", "itoplam", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid1.X_Kolon_Ekle("T", 5, "Ciro Tutar", "ctoplam", 100, 100, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
  XGrid1.X_Tasarim_Yukle()


  a = ""
  ' The currency query reads the id and code of every tbl_doviz row, sorted by code. SQL_TABLO
  ' returns them into dt3, with the same "T" and three False arguments as the query for CbMs2.
  a = "SELECT a_id, a_kod"
  a &= " FROM tbl_doviz"
  a &= " ORDER BY a_kod"
  dt3 = SQL_TABLO(a, "T", False, False, False)

  ' DisplayMember and ValueMember are set before DataSource, so the combo binds a_kod as text and
  ' a_id as value as soon as the table is attached.
  CB_Doviz.DisplayMember = "a_kod"
  CB_Doviz.ValueMember = "a_id"
  CB_Doviz.DataSource = dt3
  ' SelectedValue is matched against the a_id values of the bound rows, so this line must stay
  ' after the DataSource assignment. A value of 0 can select a row only if some currency has a_id
  ' equal to 0.
  CB_Doviz.SelectedValue = 0

  ' Val reads the leading number of KUL.KOD and gives 0 when there is none, and CLng then rounds
  ' half to even. So "12AB" gives 12, "7.5" gives 8, "6.5" gives 6 and text with no leading digits
  ' gives 0. CB_IS_SUBE and the two True flags are passed through as written.
  CbM_Sube_Doldur(CbMs1, CLng(Val(KUL.KOD)), True, CB_IS_SUBE, True)

  ' The table name is KUL.tper with maxid appended, so a prefix of "x_" reads from x_maxid. Rows
  ' are limited to the fixed id list in the Where clause and sorted by a_adi. The whole statement
  ' is built from constants and KUL.tper alone.
  a = "Select a_id, a_adi"
  a &= " From " & KUL.tper & "maxid"
  a &= " Where  (a_id IN (10, 11, 14, 15, 16, 70, 75))"
  a &= " Order By a_adi"
  ' Same SQL_TABLO call shape as the currency query, here written with its full eyaz.eyazdll4
  ' prefix.
  dt = eyaz.eyazdll4.SQL_TABLO(a, "T", False, False, False)
  ' CbMs2 is filled from dt using its a_id and a_adi columns, so both names must stay in the
  ' Select list above.
  CbMs2.Ekle_Data(dt, "a_id", "a_adi", True)


  ' Eleven stock types get keys written out as 1 to 11, each labelled by an eyazdll4 constant and
  ' passed True. Because each key is a literal, moving a line keeps its label paired with the same
  ' key.
  CBM_StkTur.Ekle_Veri(1, eyaz.eyazdll4.XL_MALZEME, True)
  CBM_StkTur.Ekle_Veri(2, eyaz.eyazdll4.XL_MAMUL, True)
  CBM_StkTur.Ekle_Veri(3, eyaz.eyazdll4.XL_Y_MAMUL, True)
  CBM_StkTur.Ekle_Veri(4, eyaz.eyazdll4.XL_HAMMADDE, True)
  CBM_StkTur.Ekle_Veri(5, eyaz.eyazdll4.XL_HIZMET, True)
  CBM_StkTur.Ekle_Veri(6, eyaz.eyazdll4.XL_INDIRIM, True)
  CBM_StkTur.Ekle_Veri(7, eyaz.eyazdll4.XL_MASRAF, True)
  CBM_StkTur.Ekle_Veri(8, eyaz.eyazdll4.XL_DEPOZIT, True)
  CBM_StkTur.Ekle_Veri(9, eyaz.eyazdll4.XL_DEMIRBAS, True)
  CBM_StkTur.Ekle_Veri(10, eyaz.eyazdll4.XL_ESER, True)
  ' Key 11 is the last entry, and nothing else is added to CBM_StkTur during loading.
  CBM_StkTur.Ekle_Veri(11, eyaz.eyazdll4.XL_PAKET, True)

 End Sub
End Class
