' Lets the user review and reprice the stocks that appear on one document's lines, then write the
' chosen prices back to the stok table. Grid_Doldur joins the document table named by ETabloAdi
' with stok and shows every price either VAT-included or VAT-excluded, according to CB_KDV_DAHIL
' and CB_KDV_HARIC; SimpleButton2 adds average cost, last purchase prices and profit percentages
' to each row. An edit, whether typed or applied in bulk to selected rows by SimpleButton1, puts X
' in the companion column named after the field plus x, and F_GUNCELLE_Click saves only the marked
' fields, turning each price back into the stock's own VAT basis through KDV_Dahil_Haric. The SW
' field silences the cell-change handler while code writes cells, and XONAY keeps the VAT check
' boxes from refilling the grid until Load has finished.
Imports eyaz

''' <summary>
''' The caller sets ETabloAdi, Etur and Eid before the form loads, because Load fills the grid from
''' them at once; ETarih may stay empty.
''' </summary>
Public Class STOK_FIYGUN
    Public ETabloAdi As String = "" '''faturadaki gibi stkhdet tablo içeriğine sahip bir tablo adını alır.
    Public Etur As Int64 = 0        '''stkhdet tablosundaki işlem türünü alır.
    Public Eid As Int64 = 0         '''stkhdet tablosundaki işlem rec id numarasını alır.
    Public ETarih As String = ""    '''işlem tarihini belirler. Belirlenmediğinde bugünün tarihi kabul edilir.
    Private SW As Boolean = False   '''Gridcell.Value değerleri değişirken DGV1_CellValueChanged olayının çalışmasını kapatır.Bundan dolayı gridcell.value yüklenirken SW = True olmalıdır.
    ''' <summary>
    ''' The two VAT check box handlers refill the grid only while this is True, and Load sets it to
    ''' True as its last step.
    ''' </summary>
    Private XONAY As Boolean = False

    ''' <summary>
    ''' Dispose closes the form, and any grid edits that were never saved are lost with it.
    ''' </summary>
    Private Sub F_KAPAT_Click(sender As Object, e As EventArgs) Handles F_KAPAT.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Builds the grid columns, fills the three choice lists, shows a caption for Etur and loads
    ''' the grid for the first time with CB_KDV_HARIC checked.
    ''' </summary>
    Private Sub STOK_FIYGUN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim FA As New Font("Arial", 8, FontStyle.Bold)

        ' Every field name passed here is also a field of the query in Grid_Doldur, and the
        ' handlers and the save code read cells by these names, so a rename must be made on both
        ' sides.
        XGrid1.X_Kolon_Ekle("T", 1, "Stok Id", "a_id", 0, 10, "", "", 0, False, True,
                            Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 2, "Stok Kodu", "a_kod", 100, 20, "", "", 0, True, True,
                            Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 3, "Stok Adı", "a_adi", 100, 20, "", "", 0, True, True,
                           Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        ' a_kdvdh holds D or H for each stock: the conversions treat D prices as stored with VAT
        ' and H prices as stored without it, and KDV_Dahil_Haric also reads an empty value as H.
        XGrid1.X_Kolon_Ekle("T", 4, "Stok KDV D/H", "a_kdvdh", 90, 90, "", "", 0, True, True,
                            Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 5, "Stok Grup1", "a_grup1", 100, 20, "", "", 0, True, False,
                           Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 6, "Stok Grup2", "a_grup2", 100, 20, "", "", 0, True, False,
                           Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 7, "Stok Grup3", "a_grup3", 100, 20, "", "", 0, True, False,
                           Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 8, "Stok Grup4", "a_grup4", 100, 20, "", "", 0, True, False,
                           Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 9, "Stok Grup5", "a_grup5", 100, 20, "", "", 0, True, False,
                           Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 10, "Stok Grup6", "a_grup6", 100, 20, "", "", 0, True, False,
                           Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        ' a_brmfiy is the document line's unit price; Grid_Doldur converts it between VAT bases
        ' according to Etur, and SimpleButton1 can use it as a source, but no code here saves it.
        XGrid1.X_Kolon_Ekle("T", 11, "İşlem Fiyatı", "a_brmfiy", 100, 20, "", "", 0, True, True,
                            Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        ' a_netfiyat is computed by the query from the document line itself and is never converted
        ' afterwards.
        XGrid1.X_Kolon_Ekle("HM", 12, "İşlem Net Fiyat", "a_netfiyat", 80, 20, "", "##,###.#0", 0, True, True,
                           Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        ' a_maliyet arrives from the query as 0.00 and stays 0 until SimpleButton2 writes the
        ' result of eyazdll4.Maliyet into it.
        XGrid1.X_Kolon_Ekle("HM", 13, "Ortalama Maliyet", "a_maliyet", 80, 20, "", "##,###.#0", 0, True, True,
                           Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        ' a_ortkar is the profit over average cost: SimpleButton2 and an a_sfiyat edit compute it
        ' as markup on cost, while an a_netkar edit computes it as margin on the new price.
        XGrid1.X_Kolon_Ekle("HM", 14, "Ortalama Kar", "a_ortkar", 80, 20, "", "##,###.#0", 0, True, True,
                           Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        ' a_netkar is the percent by which the VAT-excluded sales price exceeds a_netfiyat; typing
        ' a value here sets a new a_sfiyat through DGV1_XGrid_CellValueChanged.
        XGrid1.X_Kolon_Ekle("HM", 15, "Net Kar", "a_netkar", 80, 20, "", "##,###.#0", 0, False, True,
                           Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        ' a_sonalis and a_sonalisnet also start at 0. SimpleButton2 fills them from the newest
        ' matching stock movement, or from the stock's own purchase price when there is no such
        ' movement.
        XGrid1.X_Kolon_Ekle("HM", 16, "Son Alış Fiyatı", "a_sonalis", 80, 20, "", "##,###.#0", 0, True, True,
                           Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("HM", 17, "Son Alış Net Fiyatı", "a_sonalisnet", 80, 20, "", "##,###.#0", 0, True, True,
                           Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        ' Each price or discount that can be saved has a companion field with the same name plus
        ' x; only an X there makes F_GUNCELLE_Click write the field.
        XGrid1.X_Kolon_Ekle("HM", 18, "Alış Fiyatı", "a_afiyat", 80, 20, "", "##,###.#0", 0, False, True,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 19, "Alış Fiyatıx", "a_afiyatx", 80, 20, "", "", 0, True, False,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("HM", 20, "Alış İsk%", "a_aisk", 80, 20, "", "##,###.#0", 0, False, True,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 21, "Alış İsk%x", "a_aiskx", 80, 20, "", "", 0, True, False,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("HM", 22, "Satış Fiyatı", "a_sfiyat", 80, 20, "", "##,###.#0", 0, False, True,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 23, "Satış Fiyatıx", "a_sfiyatx", 80, 20, "", "", 0, True, False,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("HM", 24, "Satış İsk%", "a_sisk", 80, 20, "", "##,###.#0", 0, False, True,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 25, "Satış İsk%x", "a_siskx", 80, 20, "", "", 0, True, False,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("HM", 26, "Öz.Fiyat1", "a_ofiyat1", 80, 20, "", "##,###.#0", 0, False, True,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 27, "Öz.Fiyat1x", "a_ofiyat1x", 80, 20, "", "", 0, True, False,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("HM", 28, "Öz.Fiyat1 İsk% ", "a_ofiyisk1", 80, 20, "", "##,###.#0", 0, False, True,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 29, "Öz.Fiyat1 İsk%x", "a_ofiyisk1x", 80, 20, "", "", 0, True, False,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("HM", 30, "Öz.Fiyat2", "a_ofiyat2", 80, 20, "", "##,###.#0", 0, False, True,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 31, "Öz.Fiyat2x", "a_ofiyat2x", 80, 20, "", "", 0, True, False,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("HM", 32, "Öz.Fiyat2 İsk%", "a_ofiyisk2", 80, 20, "", "##,###.#0", 0, False, True,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 33, "AÖz.Fiyat2 İsk%x", "a_ofiyisk2x", 80, 20, "", "", 0, True, False,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("HM", 34, "Öz.Fiyat3", "a_ofiyat3", 80, 20, "", "##,###.#0", 0, False, True,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 35, "Öz.Fiyat3x", "a_ofiyat3x", 80, 20, "", "", 0, True, False,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("HM", 36, "Öz.Fiyat3 İsk%", "a_ofiyisk3", 80, 20, "", "##,###.#0", 0, False, True,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 37, "Öz.Fiyat3 İsk%x", "a_ofiyisk3x", 80, 20, "", "", 0, True, False,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("HM", 38, "Öz.Fiyat4", "a_ofiyat4", 80, 20, "", "##,###.#0", 0, False, True,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 39, "Öz.Fiyat4x", "a_ofiyat4x", 80, 20, "", "", 0, True, False,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("HM", 40, "Öz.Fiyat4 İsk%", "a_ofiyisk4", 80, 20, "", "##,###.#0", 0, False, True,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 41, "Öz.Fiyat4 İsk%x", "a_ofiyisk4x", 80, 20, "", "", 0, True, False,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("HM", 42, "Öz.Fiyat5", "a_ofiyat5", 80, 20, "", "##,###.#0", 0, False, True,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 43, "Öz.Fiyat5x", "a_ofiyat5x", 80, 20, "", "", 0, True, False,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)
        XGrid1.X_Kolon_Ekle("HM", 44, "Öz.Fiyat5 İsk%", "a_ofiyisk5", 80, 20, "", "##,###.#0", 0, False, True,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 45, "Öz.Fiyat5 İsk%x", "a_ofiyisk5x", 80, 20, "", "", 0, True, False,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("HM", 46, "Öz.Fiyat6", "a_ofiyat6", 80, 20, "", "##,###.#0", 0, False, True,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 47, "Öz.Fiyat6x", "a_ofiyat6x", 80, 20, "", "", 0, True, False,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("HM", 48, "Öz.Fiyat6 İsk%", "a_ofiyisk6", 80, 20, "", "##,###.#0", 0, False, True,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 49, "Öz.Fiyat6 İsk%x", "a_ofiyisk6x", 80, 20, "", "", 0, True, False,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("HM", 50, "İnternet Peşin Fiyatı", "a_intpfiyat", 80, 20, "", "##,###.#0", 0, False, True,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 51, "İnternet Peşin Fiyatıx", "a_intpfiyatx", 80, 20, "", "", 0, True, False,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("HM", 52, "İnternet Vadeli Fiyatı", "a_intvfiyat", 80, 20, "", "##,###.#0", 0, False, True,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 53, "İnternet Vadeli Fiyatıx", "a_intvfiyatx", 80, 20, "", "", 0, True, False,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("HM", 54, "Dip Fiyat", "a_dipfiyat", 80, 20, "", "##,###.#0", 0, False, True,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)
        XGrid1.X_Kolon_Ekle("T", 55, "Dip Fiyatx", "a_dipfiyatx", 80, 20, "", "", 0, True, False,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("HM", 56, "1.Brm Barkod Fiyatı", "a_1brmfiy", 80, 20, "", "##,###.#0", 0, False, True,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 57, ".Brm Barkod Fiyatıx", "a_1brmfiyx", 80, 20, "", "", 0, True, False,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("HM", 58, "2.Brm Barkod Fiyatı", "a_2brmfiy", 80, 20, "", "##,###.#0", 0, False, True,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Kolon_Ekle("T", 59, "2.Brm Barkod Fiyatıx", "a_2brmfiyx", 80, 20, "", "", 0, True, False,
                      Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)
        ' a_alkdvor, a_sakdvor and a_kdv are the VAT percentages read by every conversion in this
        ' form: purchase side, sales side and document line respectively.
        XGrid1.X_Kolon_Ekle("T", 60, "Stok Birim", "a_sbrm", 0, 0, "", "", 0, True, False,
                  Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)
        XGrid1.X_Kolon_Ekle("T", 61, "Stok Alış KDV", "a_alkdvor", 0, 0, "", "", 0, True, False,
                  Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)
        XGrid1.X_Kolon_Ekle("T", 62, "Stok Satış KDV", "a_sakdvor", 0, 0, "", "", 0, True, False,
                  Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)
        XGrid1.X_Kolon_Ekle("T", 63, "İşlem KDV", "a_kdv", 0, 0, "", "", 0, True, False,
                  Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, FA)

        XGrid1.X_Tasarim_Yukle()
        ' Several stocks are selected for the price update (SimpleButton1), which works on the selected rows (+ selects them all).
        XGrid1.GridView1.OptionsSelection.MultiSelect = True

        '-Güncellenecek Fiyat alanı dolduruluyor.
        F_FADI.Items.Clear()
        ' These texts must match the Case labels in SimpleButton1_Click exactly, because that
        ' handler maps the shown text back to a field name; both sides go through Sozlukde_Bul
        ' with L_LISAN, so they are translated the same way.
        F_FADI.Items.Add(eyazdll4.Sozlukde_Bul("Alış Fiyatı", eyazdll4.L_LISAN))
        F_FADI.Items.Add(eyazdll4.Sozlukde_Bul("Satış Fiyatı", eyazdll4.L_LISAN))
        F_FADI.Items.Add(eyazdll4.Sozlukde_Bul("Ö.Fiyat1", eyazdll4.L_LISAN))
        F_FADI.Items.Add(eyazdll4.Sozlukde_Bul("Ö.Fiyat2", eyazdll4.L_LISAN))
        F_FADI.Items.Add(eyazdll4.Sozlukde_Bul("Ö.Fiyat3", eyazdll4.L_LISAN))
        F_FADI.Items.Add(eyazdll4.Sozlukde_Bul("Ö.Fiyat4", eyazdll4.L_LISAN))
        F_FADI.Items.Add(eyazdll4.Sozlukde_Bul("Ö.Fiyat5", eyazdll4.L_LISAN))
        F_FADI.Items.Add(eyazdll4.Sozlukde_Bul("Ö.Fiyat6", eyazdll4.L_LISAN))
        F_FADI.Items.Add(eyazdll4.Sozlukde_Bul("İnternet Peşin Fiyatı", eyazdll4.L_LISAN))
        F_FADI.Items.Add(eyazdll4.Sozlukde_Bul("İnternet Vadeli Fiyatı", eyazdll4.L_LISAN))
        F_FADI.Items.Add(eyazdll4.Sozlukde_Bul("Dip Fiyat", eyazdll4.L_LISAN))
        F_FADI.Items.Add(eyazdll4.Sozlukde_Bul("1.Brm Barkod Fiyatı", eyazdll4.L_LISAN))
        F_FADI.Items.Add(eyazdll4.Sozlukde_Bul("2.Brm Barkod Fiyatı", eyazdll4.L_LISAN))
        ' Index 0 makes the purchase price the default target.
        F_FADI.SelectedIndex = 0

        '-Kaynak Fiyat alanı dolduruluyor.
        F_KAYNAK.Items.Clear()
        ' The first five source entries come from the document line or from SimpleButton2's
        ' results rather than from stored stok prices; the rest are the stored prices.
        F_KAYNAK.Items.Add(eyazdll4.Sozlukde_Bul("İşlem Fiyatı", eyazdll4.L_LISAN))
        F_KAYNAK.Items.Add(eyazdll4.Sozlukde_Bul("İşlem Net Fiyatı", eyazdll4.L_LISAN))
        F_KAYNAK.Items.Add(eyazdll4.Sozlukde_Bul("Son Alış Fiyatı", eyazdll4.L_LISAN))
        F_KAYNAK.Items.Add(eyazdll4.Sozlukde_Bul("Son Alış Net Fiyatı", eyazdll4.L_LISAN))
        F_KAYNAK.Items.Add(eyazdll4.Sozlukde_Bul("Ortalama Maliyet", eyazdll4.L_LISAN))
        F_KAYNAK.Items.Add(eyazdll4.Sozlukde_Bul("Alış Fiyatı", eyazdll4.L_LISAN))
        F_KAYNAK.Items.Add(eyazdll4.Sozlukde_Bul("Satış Fiyatı", eyazdll4.L_LISAN))
        F_KAYNAK.Items.Add(eyazdll4.Sozlukde_Bul("Ö.Fiyat1", eyazdll4.L_LISAN))
        F_KAYNAK.Items.Add(eyazdll4.Sozlukde_Bul("Ö.Fiyat2", eyazdll4.L_LISAN))
        F_KAYNAK.Items.Add(eyazdll4.Sozlukde_Bul("Ö.Fiyat3", eyazdll4.L_LISAN))
        F_KAYNAK.Items.Add(eyazdll4.Sozlukde_Bul("Ö.Fiyat4", eyazdll4.L_LISAN))
        F_KAYNAK.Items.Add(eyazdll4.Sozlukde_Bul("Ö.Fiyat5", eyazdll4.L_LISAN))
        F_KAYNAK.Items.Add(eyazdll4.Sozlukde_Bul("Ö.Fiyat6", eyazdll4.L_LISAN))
        F_KAYNAK.Items.Add(eyazdll4.Sozlukde_Bul("İnternet Peşin Fiyatı", eyazdll4.L_LISAN))
        F_KAYNAK.Items.Add(eyazdll4.Sozlukde_Bul("İnternet Vadeli Fiyatı", eyazdll4.L_LISAN))
        F_KAYNAK.Items.Add(eyazdll4.Sozlukde_Bul("Dip Fiyat", eyazdll4.L_LISAN))
        F_KAYNAK.Items.Add(eyazdll4.Sozlukde_Bul("1.Brm Barkod Fiyatı", eyazdll4.L_LISAN))
        F_KAYNAK.Items.Add(eyazdll4.Sozlukde_Bul("2.Brm Barkod Fiyatı", eyazdll4.L_LISAN))

        F_KAYNAK.SelectedIndex = 0

        '-Güncelleme Koşulu alanı doluruluyor.
        F_FKOSUL.Items.Clear()
        ' SimpleButton1_Click matches these operator texts verbatim; only Değer is translated, and
        ' that handler matches it through the same Sozlukde_Bul call.
        F_FKOSUL.Items.Add("(%)+")
        F_FKOSUL.Items.Add("(%)-")
        F_FKOSUL.Items.Add("+")
        F_FKOSUL.Items.Add("-")
        F_FKOSUL.Items.Add(eyazdll4.Sozlukde_Bul("Değer", eyazdll4.L_LISAN))
        F_FKOSUL.SelectedIndex = 0

        ' Label4 shows the a_adi that VT_BILGI finds for Etur in the tper-prefixed maxid table,
        ' keyed on a_id.
        Label4.Text = eyazdll4.VT_BILGI(eyazdll4.KUL.tper & "maxid", "a_id", "a_adi", Etur)

        ' XONAY is True during this assignment, so if the box actually changes, its CheckedChanged
        ' handler runs Grid_Doldur (and SimpleButton2 when CheckBox1 is checked) before the
        ' explicit fill below.
        XONAY = True
        CB_KDV_HARIC.Checked = True
        XONAY = False

        ' First load of the document's lines, in the view the check boxes now show.
        Grid_Doldur()

        ' From here on, toggling either VAT box reloads the grid.
        XONAY = True
    End Sub

    ''' <summary>
    ''' Re-reads the document's lines and their stocks from the database, binds them to XGrid1, and
    ''' then converts prices in place to the view chosen by the VAT boxes. Every fill starts from
    ''' the stored values, so switching views never stacks one conversion on another; the same
    ''' re-read also drops unsaved edits and every X mark, because the query resets those columns to
    ''' empty strings.
    ''' </summary>
    Private Sub Grid_Doldur()
        Dim CSQL As String = ""
        Dim XTBL As New DataTable
        Dim XTBL1 As New DataTable
        Dim D1 As Int64 = 0
        Dim D2 As Int64 = 0
        Dim XDBR As Double = 0
        Dim XKDVO As Double = 0
        Dim XFIY As Double = 0

        ' Only indexes 1 to 12 are filled and looped over: the twelve sales-side prices that share
        ' the a_sakdvor rate. a_afiyat is handled separately with a_alkdvor.
        Dim DizFiy(20) As String

        ' The empty-string x columns start every row unmarked, and the 0.00 columns are
        ' placeholders for SimpleButton2. Because the join yields one row per matching document
        ' line, a stock that appears on two lines shows up twice.
        CSQL = "" : CSQL = "SELECT  Stok.a_id, Stok.a_kod, Stok.a_adi, Stok.a_aisk, Stok.a_sisk, Stok.a_afiyat, Stok.a_sfiyat, "
        CSQL = CSQL & " STOK.a_ofiyat1, STOK.a_ofiyat2, STOK.a_ofiyat3, STOK.a_ofiyat4, STOK.a_ofiyat5, Ref.a_brmfiy, Ref.a_sbrm,"
        CSQL = CSQL & " STOK.a_ofiyat6, STOK.a_ofiyisk1, STOK.a_ofiyisk2, STOK.a_ofiyisk3, STOK.a_ofiyisk4, STOK.a_ofiyisk5, STOK.a_ofiyisk6,"
        CSQL = CSQL & " '' as a_aiskx, '' as a_siskx, '' as a_afiyatx, '' as a_sfiyatx, "
        CSQL = CSQL & " '' as a_ofiyat1x, '' as a_ofiyat2x, '' as a_ofiyat3x, '' as a_ofiyat4x, '' as a_ofiyat5x,"
        CSQL = CSQL & " '' as a_ofiyat6x, '' as a_ofiyisk1x, '' as a_ofiyisk2x, '' as a_ofiyisk3x, '' as a_ofiyisk4x, '' as a_ofiyisk5x, '' as a_ofiyisk6x,"
        CSQL = CSQL & " a_intpfiyat,a_intvfiyat,a_dipfiyat,a_1brmfiy,a_2brmfiy,"
        CSQL = CSQL & " '' as a_intpfiyatx, '' as a_intvfiyatx, '' as a_dipfiyatx, '' as a_1brmfiyx, '' as a_2brmfiyx, "
        CSQL = CSQL & " Stok.a_kod, Stok.a_grup1, Stok.a_grup2, Stok.a_grup3, Stok.a_grup4, Stok.a_grup5, Stok.a_grup6 ,"
        ' Net unit price of the document line: a_tutar 1180 with a_kdvtut 180 and a_mik 10 gives
        ' 100. Grid_Doldur never converts this column, so it stays VAT-exclusive in both views. A
        ' line with a_mik 0 gets 0.
        CSQL = CSQL & " CASE WHEN Ref.a_mik = 0 THEN 0 ELSE (Ref.a_tutar - Ref.a_kdvtut) / Ref.a_mik END AS a_netfiyat, 0.00 as a_maliyet, 0.00 as a_ortkar, 0.00 as a_netkar,"
        CSQL = CSQL & " 0.00 as a_sonalis , 0.0 as a_sonalisnet, STOK.a_alkdvor, STOK.a_sakdvor, STOK.a_kdvdh , Ref.a_kdv"
        ' ETabloAdi goes into the SQL as the table name, aliased Ref, so it must name a table with
        ' a_stok_id, a_brmfiy, a_mik, a_tutar, a_kdvtut and a_kdv, plus the key fields used in the
        ' WHERE clause.
        CSQL = CSQL & " FROM " & ETabloAdi & " AS Ref INNER JOIN"
        CSQL = CSQL & " " & eyazdll4.KUL.tfrm & "stok AS Stok ON Ref.a_stok_id = Stok.a_id"

        ' Order and quote lines are matched on a_tur and a_id. Any table other than the two named is matched
        ' on a_fattur and a_fatid.
        Select Case ETabloAdi
            ' The Case values carry the same prefixes the caller must use when it builds ETabloAdi
            ' (tper for sipdet, tfrm for teklifdet); a name built any other way falls to the Case
            ' Else filter.
            Case eyazdll4.KUL.tper & "sipdet"
                CSQL = CSQL & " WHERE Ref.a_tur=" & Etur & " AND Ref.a_id=" & Eid
            Case eyazdll4.KUL.tfrm & "teklifdet"
                CSQL = CSQL & " WHERE Ref.a_tur=" & Etur & " AND Ref.a_id=" & Eid
            Case Else
                CSQL = CSQL & " WHERE Ref.a_fattur=" & Etur & " AND Ref.a_fatid=" & Eid
        End Select

        ' SQL_TABLO returns the rows as a DataTable, which becomes the grid's data source; the
        ' conversions below edit the grid cells only, not the database.
        XTBL = eyazdll4.SQL_TABLO(CSQL, "T", True, True, True)
        XGrid1.DataSource = XTBL

        ' Index 0 is left empty because the loops below run from 1 to 12.
        DizFiy(1) = "a_sfiyat" : DizFiy(2) = "a_ofiyat1" : DizFiy(3) = "a_ofiyat2" : DizFiy(4) = "a_ofiyat3"
        DizFiy(5) = "a_ofiyat4" : DizFiy(6) = "a_ofiyat5" : DizFiy(7) = "a_ofiyat6" : DizFiy(8) = "a_intpfiyat"
        DizFiy(9) = "a_intvfiyat" : DizFiy(10) = "a_dipfiyat" : DizFiy(11) = "a_1brmfiy" : DizFiy(12) = "a_2brmfiy"

        ' Each cell write in this loop is wrapped in SW, so DGV1_XGrid_CellValueChanged neither
        ' recomputes profits nor marks the cell with X during a fill.
        For D1 = 0 To XGrid1.RowCount - 1
            ' VAT-included view: H stocks get VAT added and D stocks stay as stored. For example,
            ' a_afiyat 100 with a_alkdvor 18 gives a VAT amount of 100 / 100 * 18 = 18, so 118.
            If CB_KDV_DAHIL.Checked = True Then
                Select Case XGrid1.X_NULA(D1, "a_kdvdh")
                    Case "D"
                    Case "H"
                        XDBR = XGrid1.X_NULD(D1, "a_afiyat") : XKDVO = XGrid1.X_NULD(D1, "a_alkdvor")
                        If XDBR <> 0 Then
                            ' XFIY is the VAT amount here, not a price.
                            XFIY = XDBR / 100 * XKDVO : XDBR = XDBR + XFIY
                            SW = True : XGrid1.GridView1.SetRowCellValue(D1, "a_afiyat", XDBR) : SW = False
                        End If
                        ' The same addition runs over the twelve sales prices with the sales rate
                        ' a_sakdvor; zero prices are skipped, so an empty price stays 0.
                        For D2 = 1 To 12
                            XDBR = XGrid1.X_NULD(D1, DizFiy(D2)) : XKDVO = XGrid1.X_NULD(D1, "a_sakdvor")
                            If XDBR <> 0 Then
                                XFIY = XDBR / 100 * XKDVO : XDBR = XDBR + XFIY
                                SW = True : XGrid1.GridView1.SetRowCellValue(D1, DizFiy(D2), XDBR) : SW = False
                            End If
                        Next
                End Select
                ' For the listed Etur values, a_brmfiy is left alone here and divided in the
                ' VAT-excluded view below, so the code treats the line prices of those types as
                ' VAT-included. For all other types it treats them as VAT-excluded and adds a_kdv
                ' here.
                Select Case Etur
                    Case 10, 12, 40, 54, 94, 98
                    Case Else
                        XDBR = XGrid1.X_NULD(D1, "a_brmfiy") : XKDVO = XGrid1.X_NULD(D1, "a_kdv")
                        If XDBR <> 0 Then
                            XFIY = XDBR / 100 * XKDVO : XDBR = XDBR + XFIY
                            SW = True : XGrid1.GridView1.SetRowCellValue(D1, "a_brmfiy", XDBR) : SW = False
                        End If
                End Select
            End If

            ' This If is independent of the one above, so each checked box applies its own
            ' conversion. In this VAT-excluded view, D stocks are divided by 1 plus the rate (118
            ' with a_alkdvor 18 gives 118 / 1.18 = 100), and H stocks stay as stored.
            If CB_KDV_HARIC.Checked = True Then
                Select Case XGrid1.X_NULA(D1, "a_kdvdh")
                    Case "D"
                        ' Unlike the addition branch, XKDVO here already holds the divisor 1 plus
                        ' rate / 100, not the bare rate.
                        XDBR = XGrid1.X_NULD(D1, "a_afiyat") : XKDVO = 1 + XGrid1.X_NULD(D1, "a_alkdvor") / 100
                        If XDBR <> 0 Then
                            XDBR = XDBR / XKDVO
                            SW = True : XGrid1.GridView1.SetRowCellValue(D1, "a_afiyat", XDBR) : SW = False
                        End If
                        ' Sales prices use a_sakdvor: an a_sfiyat of 236 at 18 becomes 200.
                        For D2 = 1 To 12
                            XDBR = XGrid1.X_NULD(D1, DizFiy(D2)) : XKDVO = 1 + XGrid1.X_NULD(D1, "a_sakdvor") / 100
                            If XDBR <> 0 Then
                                XDBR = XDBR / XKDVO
                                SW = True : XGrid1.GridView1.SetRowCellValue(D1, DizFiy(D2), XDBR) : SW = False
                            End If
                        Next
                    Case "H"
                End Select

                ' Only the listed Etur values, whose line price the code treats as VAT-included,
                ' are divided here by 1 plus a_kdv.
                Select Case Etur
                    Case 10, 12, 40, 54, 94, 98
                        XDBR = XGrid1.X_NULD(D1, "a_brmfiy") : XKDVO = 1 + XGrid1.X_NULD(D1, "a_kdv") / 100
                        If XDBR <> 0 Then
                            XDBR = XDBR / XKDVO
                            SW = True : XGrid1.GridView1.SetRowCellValue(D1, "a_brmfiy", XDBR) : SW = False
                        End If
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Turns a grid price back into the stock's stored VAT basis before saving. In the VAT-excluded
    ''' view, an H price is returned as is and a D price gets VAT added (100 at 18 gives 118). In
    ''' the VAT-included view, an H price is divided (118 at 18 gives 100) and a D price is returned
    ''' as is. It reads the check boxes, so it relies on them still showing the view the grid was
    ''' filled in, which the reload on every toggle keeps true.
    ''' </summary>
    Public Function KDV_Dahil_Haric(ByVal Fiy As Double, ByVal Kdv As Double, ByVal DH As String) As Double
        Dim X1 As Double = 0
        Dim Snc As Double = 0

        If DH = "" Then DH = "H"
        ' GoTo Son skips the VAT-included test once a result has been set.
        If CB_KDV_HARIC.Checked = True Then
            If DH = "H" Then
                X1 = Fiy : GoTo Son
            End If
            If DH = "D" Then
                ' Snc is the VAT amount: 100 / 100 * 18 = 18, so Fiy becomes 118.
                Snc = Fiy / 100 * Kdv : Fiy = Fiy + Snc
                X1 = Fiy : GoTo Son
            End If
        End If

        ' This is reached when the VAT-excluded box is unchecked or DH is neither H nor D; X1
        ' stays 0 if this box is unchecked as well, or if DH is any other letter.
        If CB_KDV_DAHIL.Checked = True Then
            If DH = "H" Then
                ' Kdv is reused as the divisor, so 18 becomes 1.18 and 118 gives 100.
                Kdv = 1 + Kdv / 100 : Fiy = Fiy / Kdv : X1 = Fiy
            Else
                If DH = "D" Then
                    X1 = Fiy
                Else
                End If
            End If
        Else
        End If

Son:
        Return X1
    End Function

    ''' <summary>
    ''' Sends one UPDATE for each grid row that has at least one X mark. Each UPDATE sets only the
    ''' marked fields plus the a_muser, a_mdate and a_mtime stamps; afterwards the handler reports
    ''' the count and reloads the grid so the marks clear.
    ''' </summary>
    Private Sub F_GUNCELLE_Click(sender As Object, e As EventArgs) Handles F_GUNCELLE.Click
        Dim SSYC As Integer = 0
        Dim CSQL As String
        Dim RowDeg As Integer = 0
        ' This local SW hides the form field of the same name: here it only records whether the
        ' row added a field, and the field that silences the cell handler is not touched.
        Dim SW As Boolean = False

        ' Every row is checked, not only the selected ones; the X marks alone decide what is
        ' saved.
        For RowDeg = 0 To XGrid1.Rows.Count - 1
            SW = False : CSQL = ""
            CSQL = "UPDATE " & eyazdll4.KUL.tfrm & "stok"
            CSQL = CSQL & " SET "
            ' Discount percentages are written as shown, with no VAT conversion. Each piece ends
            ' in a comma because the stamp fields always follow.
            If eyazdll4.NULA(XGrid1, RowDeg, "a_aiskx") = "X" Then CSQL = CSQL & " a_aisk =" & eyazdll4.NULD(XGrid1, RowDeg, "a_aisk") & "," : SW = True
            If eyazdll4.NULA(XGrid1, RowDeg, "a_siskx") = "X" Then CSQL = CSQL & "  a_sisk =" & eyazdll4.NULD(XGrid1, RowDeg, "a_sisk") & "," : SW = True

            If eyazdll4.NULA(XGrid1, RowDeg, "a_ofiyisk1x") = "X" Then CSQL = CSQL & " a_ofiyisk1 =" & eyazdll4.NULD(XGrid1, RowDeg, "a_ofiyisk1") & "," : SW = True
            If eyazdll4.NULA(XGrid1, RowDeg, "a_ofiyisk2x") = "X" Then CSQL = CSQL & " a_ofiyisk2 =" & eyazdll4.NULD(XGrid1, RowDeg, "a_ofiyisk2") & "," : SW = True
            If eyazdll4.NULA(XGrid1, RowDeg, "a_ofiyisk3x") = "X" Then CSQL = CSQL & " a_ofiyisk3 =" & eyazdll4.NULD(XGrid1, RowDeg, "a_ofiyisk3") & "," : SW = True
            If eyazdll4.NULA(XGrid1, RowDeg, "a_ofiyisk4x") = "X" Then CSQL = CSQL & " a_ofiyisk4 =" & eyazdll4.NULD(XGrid1, RowDeg, "a_ofiyisk4") & "," : SW = True
            If eyazdll4.NULA(XGrid1, RowDeg, "a_ofiyisk5x") = "X" Then CSQL = CSQL & " a_ofiyisk5 =" & eyazdll4.NULD(XGrid1, RowDeg, "a_ofiyisk5") & "," : SW = True
            If eyazdll4.NULA(XGrid1, RowDeg, "a_ofiyisk6x") = "X" Then CSQL = CSQL & " a_ofiyisk6 =" & eyazdll4.NULD(XGrid1, RowDeg, "a_ofiyisk6") & "," : SW = True

            ' a_afiyat is converted with the purchase rate a_alkdvor, and every other price below
            ' with the sales rate a_sakdvor, matching the rates Grid_Doldur used to display them.
            If eyazdll4.NULA(XGrid1, RowDeg, "a_afiyatx") = "X" Then CSQL = CSQL & " a_afiyat =" & KDV_Dahil_Haric(eyazdll4.NULD(XGrid1, RowDeg, "a_afiyat"), XGrid1.X_NULD(RowDeg, "a_alkdvor"), eyazdll4.NULA(XGrid1, RowDeg, "a_kdvdh")) & "," : SW = True
            If eyazdll4.NULA(XGrid1, RowDeg, "a_sfiyatx") = "X" Then CSQL = CSQL & " a_sfiyat =" & KDV_Dahil_Haric(eyazdll4.NULD(XGrid1, RowDeg, "a_sfiyat"), XGrid1.X_NULD(RowDeg, "a_sakdvor"), eyazdll4.NULA(XGrid1, RowDeg, "a_kdvdh")) & "," : SW = True

            If eyazdll4.NULA(XGrid1, RowDeg, "a_ofiyat1x") = "X" Then CSQL = CSQL & " a_ofiyat1 =" & KDV_Dahil_Haric(eyazdll4.NULD(XGrid1, RowDeg, "a_ofiyat1"), XGrid1.X_NULD(RowDeg, "a_sakdvor"), eyazdll4.NULA(XGrid1, RowDeg, "a_kdvdh")) & "," : SW = True
            If eyazdll4.NULA(XGrid1, RowDeg, "a_ofiyat2x") = "X" Then CSQL = CSQL & " a_ofiyat2 =" & KDV_Dahil_Haric(eyazdll4.NULD(XGrid1, RowDeg, "a_ofiyat2"), XGrid1.X_NULD(RowDeg, "a_sakdvor"), eyazdll4.NULA(XGrid1, RowDeg, "a_kdvdh")) & "," : SW = True
            If eyazdll4.NULA(XGrid1, RowDeg, "a_ofiyat3x") = "X" Then CSQL = CSQL & " a_ofiyat3  =" & KDV_Dahil_Haric(eyazdll4.NULD(XGrid1, RowDeg, "a_ofiyat3"), XGrid1.X_NULD(RowDeg, "a_sakdvor"), eyazdll4.NULA(XGrid1, RowDeg, "a_kdvdh")) & "," : SW = True
            If eyazdll4.NULA(XGrid1, RowDeg, "a_ofiyat4x") = "X" Then CSQL = CSQL & " a_ofiyat4 =" & KDV_Dahil_Haric(eyazdll4.NULD(XGrid1, RowDeg, "a_ofiyat4"), XGrid1.X_NULD(RowDeg, "a_sakdvor"), eyazdll4.NULA(XGrid1, RowDeg, "a_kdvdh")) & "," : SW = True
            If eyazdll4.NULA(XGrid1, RowDeg, "a_ofiyat5x") = "X" Then CSQL = CSQL & " a_ofiyat5 =" & KDV_Dahil_Haric(eyazdll4.NULD(XGrid1, RowDeg, "a_ofiyat5"), XGrid1.X_NULD(RowDeg, "a_sakdvor"), eyazdll4.NULA(XGrid1, RowDeg, "a_kdvdh")) & "," : SW = True
            If eyazdll4.NULA(XGrid1, RowDeg, "a_ofiyat6x") = "X" Then CSQL = CSQL & " a_ofiyat6 =" & KDV_Dahil_Haric(eyazdll4.NULD(XGrid1, RowDeg, "a_ofiyat6"), XGrid1.X_NULD(RowDeg, "a_sakdvor"), eyazdll4.NULA(XGrid1, RowDeg, "a_kdvdh")) & "," : SW = True

            If eyazdll4.NULA(XGrid1, RowDeg, "a_intpfiyatx") = "X" Then CSQL = CSQL & " a_intpfiyat =" & KDV_Dahil_Haric(eyazdll4.NULD(XGrid1, RowDeg, "a_intpfiyat"), XGrid1.X_NULD(RowDeg, "a_sakdvor"), eyazdll4.NULA(XGrid1, RowDeg, "a_kdvdh")) & "," : SW = True
            If eyazdll4.NULA(XGrid1, RowDeg, "a_intvfiyatx") = "X" Then CSQL = CSQL & " a_intvfiyat =" & KDV_Dahil_Haric(eyazdll4.NULD(XGrid1, RowDeg, "a_intvfiyat"), XGrid1.X_NULD(RowDeg, "a_sakdvor"), eyazdll4.NULA(XGrid1, RowDeg, "a_kdvdh")) & "," : SW = True
            If eyazdll4.NULA(XGrid1, RowDeg, "a_dipfiyatx") = "X" Then CSQL = CSQL & " a_dipfiyat =" & KDV_Dahil_Haric(eyazdll4.NULD(XGrid1, RowDeg, "a_dipfiyat"), XGrid1.X_NULD(RowDeg, "a_sakdvor"), eyazdll4.NULA(XGrid1, RowDeg, "a_kdvdh")) & "," : SW = True
            If eyazdll4.NULA(XGrid1, RowDeg, "a_1brmfiyx") = "X" Then CSQL = CSQL & " a_1brmfiy =" & KDV_Dahil_Haric(eyazdll4.NULD(XGrid1, RowDeg, "a_1brmfiy"), XGrid1.X_NULD(RowDeg, "a_sakdvor"), eyazdll4.NULA(XGrid1, RowDeg, "a_kdvdh")) & "," : SW = True
            If eyazdll4.NULA(XGrid1, RowDeg, "a_2brmfiyx") = "X" Then CSQL = CSQL & " a_2brmfiy =" & KDV_Dahil_Haric(eyazdll4.NULD(XGrid1, RowDeg, "a_2brmfiy"), XGrid1.X_NULD(RowDeg, "a_sakdvor"), eyazdll4.NULA(XGrid1, RowDeg, "a_kdvdh")) & "," : SW = True

            ' Single quotes in the user code are doubled so it fits inside the N'...' literal.
            CSQL = CSQL & " a_muser = N'" & Replace(eyazdll4.KUL.KOD, "'", "''") & "',"
            ' The short date string is passed through TTAR.TR2UK before it goes into the query.
            CSQL = CSQL & " a_mdate = N'" & eyazdll4.TTAR.TR2UK(DateTime.Now.ToShortDateString()) & "',"
            CSQL = CSQL & " a_mtime = N'" & DateTime.Now.ToShortTimeString() & "'"

            ' The stock id from the grid row keys the update. A stock shown on several marked rows
            ' is therefore updated once per row, and the later row's values are written last.
            CSQL = CSQL & " WHERE a_id=" & eyazdll4.NULN(XGrid1, RowDeg, "a_id")

            ' SSYC counts the UPDATEs sent, so a stock is counted twice if two of its rows were
            ' marked.
            If SW = True Then eyazdll4.SQL_KOS(CSQL, True) : SSYC += 1
        Next
        ' With nothing marked, no SQL runs and the grid keeps its edits.
        If SSYC = 0 Then
            eyazdll4.SORU("Bilgi", "Hiçbir stok fiyatı güncellenmedi. Lütfen önce güncellenecek stokları seçiniz.", "T")
        End If
        If SSYC <> 0 Then
            eyazdll4.SORU("Bilgi", Str(SSYC) & " adet stok fiyatı güncellendi.", "T")
            ' Reloading re-reads the stored prices and clears every X mark, so a second click does
            ' not write the same values again.
            Grid_Doldur()
        End If
    End Sub

    ''' <summary>
    ''' Applies one arithmetic rule to the selected rows: it reads the source field chosen in
    ''' F_KAYNAK, applies F_FKOSUL with the value in F_FDEGER, writes the result into the field
    ''' chosen in F_FADI and marks that field with X. Values are read and written in the grid's
    ''' current VAT view, and KDV_Dahil_Haric converts them when they are saved.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim Toybrm As String = "" : Dim Stok_Fiyat As String = ""
        ' EndFiy is not reset per row, so an F_FKOSUL text that matches no Case writes the
        ' previous row's result, or 0 on the first row.
        Dim EndFiy As Double = 0
        Dim XDBR As Double = 0
        Dim Zi As Integer = 0

        ' Both lists are matched by their translated display text; text that matches no Case
        ' leaves an empty field name.
        Select Case F_KAYNAK.Text
            Case eyazdll4.Sozlukde_Bul("İşlem Fiyatı", eyazdll4.L_LISAN) : Toybrm = "a_brmfiy"
            Case eyazdll4.Sozlukde_Bul("İşlem Net Fiyatı", eyazdll4.L_LISAN) : Toybrm = "a_netfiyat"
            Case eyazdll4.Sozlukde_Bul("Son Alış Fiyatı", eyazdll4.L_LISAN) : Toybrm = "a_sonalis"
            Case eyazdll4.Sozlukde_Bul("Son Alış Net Fiyatı", eyazdll4.L_LISAN) : Toybrm = "a_sonalisnet"
            Case eyazdll4.Sozlukde_Bul("Ortalama Maliyet", eyazdll4.L_LISAN) : Toybrm = "a_maliyet"
            Case eyazdll4.Sozlukde_Bul("Alış Fiyatı", eyazdll4.L_LISAN) : Toybrm = "a_afiyat"
            Case eyazdll4.Sozlukde_Bul("Satış Fiyatı", eyazdll4.L_LISAN) : Toybrm = "a_sfiyat"
            Case eyazdll4.Sozlukde_Bul("Ö.Fiyat1", eyazdll4.L_LISAN) : Toybrm = "a_ofiyat1"
            Case eyazdll4.Sozlukde_Bul("Ö.Fiyat2", eyazdll4.L_LISAN) : Toybrm = "a_ofiyat2"
            Case eyazdll4.Sozlukde_Bul("Ö.Fiyat3", eyazdll4.L_LISAN) : Toybrm = "a_ofiyat3"
            Case eyazdll4.Sozlukde_Bul("Ö.Fiyat4", eyazdll4.L_LISAN) : Toybrm = "a_ofiyat4"
            Case eyazdll4.Sozlukde_Bul("Ö.Fiyat5", eyazdll4.L_LISAN) : Toybrm = "a_ofiyat5"
            Case eyazdll4.Sozlukde_Bul("Ö.Fiyat6", eyazdll4.L_LISAN) : Toybrm = "a_ofiyat6"
            Case eyazdll4.Sozlukde_Bul("İnternet Peşin Fiyatı", eyazdll4.L_LISAN) : Toybrm = "a_intpfiyat"
            Case eyazdll4.Sozlukde_Bul("İnternet Vadeli Fiyatı", eyazdll4.L_LISAN) : Toybrm = "a_intvfiyat"
            Case eyazdll4.Sozlukde_Bul("Dip Fiyat", eyazdll4.L_LISAN) : Toybrm = "a_dipfiyat"
            Case eyazdll4.Sozlukde_Bul("1.Brm Barkod Fiyatı", eyazdll4.L_LISAN) : Toybrm = "a_1brmfiy"
            Case eyazdll4.Sozlukde_Bul("2.Brm Barkod Fiyatı", eyazdll4.L_LISAN) : Toybrm = "a_2brmfiy"
            Case Else : Toybrm = ""
        End Select

        Select Case F_FADI.Text
            Case eyazdll4.Sozlukde_Bul("Alış Fiyatı", eyazdll4.L_LISAN) : Stok_Fiyat = "a_afiyat"
            Case eyazdll4.Sozlukde_Bul("Satış Fiyatı", eyazdll4.L_LISAN) : Stok_Fiyat = "a_sfiyat"
            Case eyazdll4.Sozlukde_Bul("Ö.Fiyat1", eyazdll4.L_LISAN) : Stok_Fiyat = "a_ofiyat1"
            Case eyazdll4.Sozlukde_Bul("Ö.Fiyat2", eyazdll4.L_LISAN) : Stok_Fiyat = "a_ofiyat2"
            Case eyazdll4.Sozlukde_Bul("Ö.Fiyat3", eyazdll4.L_LISAN) : Stok_Fiyat = "a_ofiyat3"
            Case eyazdll4.Sozlukde_Bul("Ö.Fiyat4", eyazdll4.L_LISAN) : Stok_Fiyat = "a_ofiyat4"
            Case eyazdll4.Sozlukde_Bul("Ö.Fiyat5", eyazdll4.L_LISAN) : Stok_Fiyat = "a_ofiyat5"
            Case eyazdll4.Sozlukde_Bul("Ö.Fiyat6", eyazdll4.L_LISAN) : Stok_Fiyat = "a_ofiyat6"
            Case eyazdll4.Sozlukde_Bul("İnternet Peşin Fiyatı", eyazdll4.L_LISAN) : Stok_Fiyat = "a_intpfiyat"
            Case eyazdll4.Sozlukde_Bul("İnternet Vadeli Fiyatı", eyazdll4.L_LISAN) : Stok_Fiyat = "a_intvfiyat"
            Case eyazdll4.Sozlukde_Bul("Dip Fiyat", eyazdll4.L_LISAN) : Stok_Fiyat = "a_dipfiyat"
            Case eyazdll4.Sozlukde_Bul("1.Brm Barkod Fiyatı", eyazdll4.L_LISAN) : Stok_Fiyat = "a_1brmfiy"
            Case eyazdll4.Sozlukde_Bul("2.Brm Barkod Fiyatı", eyazdll4.L_LISAN) : Stok_Fiyat = "a_2brmfiy"
            Case Else : Stok_Fiyat = ""
        End Select

        ' Only rows selected in the grid change; Button24 and Button23 select all rows or none.
        For Zi = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_IsRowSelected(Zi) = True Then
                ' The sources a_maliyet, a_sonalis and a_sonalisnet read 0 until SimpleButton2 has
                ' filled them.
                XDBR = eyazdll4.NULD(XGrid1, Zi, Toybrm)

                ' With a source of 200 and an entered 10: (%)+ gives 200 + 200 / 100 * 10 = 220,
                ' (%)- gives 180, + gives 210, - gives 190, and Değer sets 10 whatever the source
                ' is.
                Select Case F_FKOSUL.Text
                    Case "(%)+"
                        EndFiy = XDBR + ((XDBR / 100) * F_FDEGER.D_Deger())
                    Case "(%)-"
                        EndFiy = XDBR - ((XDBR / 100) * F_FDEGER.D_Deger())
                    Case "+"
                        EndFiy = XDBR + F_FDEGER.D_Deger()
                    Case "-"
                        EndFiy = XDBR - F_FDEGER.D_Deger()
                    Case "*"
                        EndFiy = XDBR * F_FDEGER.D_Deger()
                    Case "/"
                        EndFiy = XDBR / F_FDEGER.D_Deger()
                    Case eyazdll4.Sozlukde_Bul("Değer", eyazdll4.L_LISAN)
                        EndFiy = F_FDEGER.D_Deger()
                End Select
                ' This write runs with SW False, so the cell handler fires: a target of a_sfiyat
                ' has its a_ortkar and a_netkar recomputed, and any other target is also marked by
                ' the handler.
                XGrid1.GridView1.SetRowCellValue(Zi, Stok_Fiyat, EndFiy)
                ' This explicit X mark is what F_GUNCELLE_Click reads to include the field.
                XGrid1.GridView1.SetRowCellValue(Zi, Stok_Fiyat & "x", "X")
            End If
        Next
    End Sub

    Private Sub Button24_Click(sender As Object, e As EventArgs) Handles Button24.Click
        ' Marks every row for SimpleButton1_Click.
        XGrid1.GridView1.SelectAll()
    End Sub

    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        ' Unmarks every row, so SimpleButton1_Click changes nothing until rows are selected again.
        XGrid1.GridView1.ClearSelection()
    End Sub

    ''' <summary>
    ''' Reacts to cell edits. A new a_netkar sets a_sfiyat from a_netfiyat, a new a_sfiyat
    ''' recomputes both profit columns, and any other field only gets its x companion set to X. The
    ''' handler wraps its own writes in SW so they do not re-enter it.
    ''' </summary>
    Private Sub DGV1_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanged
        ' SW True means one of this form's loops is writing the cell and wants no reaction.
        If SW = True Then Exit Sub
        Dim Xadi As String = "", celcol As Integer = 0, celrow As Integer = 0, XFIY As Double = 0
        Dim XKDVO As Double = 0, XFIY1 As Double = 0, XOFIYA As Double = 0, XNKAR As Double = 0
        Dim XKDVS As Double = 0

        celcol = e.Column.ColumnHandle
        celrow = e.RowHandle
        ' A negative row handle is clamped to 0, so the first data row is used.
        If celrow < 0 Then celrow = 0
        ' The column Name is compared with field names, so this relies on the grid naming each
        ' column after its field.
        Xadi = e.Column.Name

        If Xadi = "a_netkar" Then
            ' The sales price is a_netfiyat raised by a_netkar percent: a_netfiyat 100 and
            ' a_netkar 25 give 100 + 100 * 25 / 100 = 125.
            XFIY = eyazdll4.NULD(XGrid1, celrow, "a_netfiyat") + ((eyazdll4.NULD(XGrid1, celrow, "a_netfiyat") * eyazdll4.NULD(XGrid1, celrow, "a_netkar")) / 100)
            If XFIY <> 0 Then
                ' Here a_ortkar is a margin on that price: with a_maliyet 100, (125 - 100) * 100 /
                ' 125 = 20. A zero price leaves it at 0.
                XNKAR = ((XFIY - eyazdll4.NULD(XGrid1, celrow, "a_maliyet")) * 100) / XFIY
            End If

            XOFIYA = XGrid1.X_NULD(celrow, "a_sfiyat")
            ' In the VAT-included view the new price gets sales VAT before it is shown (125 at 18
            ' becomes 147.5), while the margin above stays computed on 125. In the VAT-excluded
            ' view XFIY goes in unchanged.
            If CB_KDV_DAHIL.Checked = True Then
                XOFIYA = XFIY
                XKDVO = XGrid1.X_NULD(celrow, "a_sakdvor")
                If XOFIYA <> 0 Then
                    XKDVS = XOFIYA / 100 * XKDVO : XOFIYA = XOFIYA + XKDVS : XFIY = XOFIYA
                End If
            End If
            If CB_KDV_HARIC.Checked = True Then
                XFIY = XFIY
            End If
            ' The three writes are silenced, so setting a_sfiyat here does not run the a_sfiyat
            ' branch below.
            SW = True
            XGrid1.GridView1.SetRowCellValue(celrow, "a_sfiyat", XFIY)
            XGrid1.GridView1.SetRowCellValue(celrow, "a_sfiyatx", "X")
            XGrid1.GridView1.SetRowCellValue(celrow, "a_ortkar", XNKAR)
            SW = False
        End If

        ' After an a_netkar edit, Xadi is still a_netkar here, so control goes to the Else branch.
        ' An entered sales price is first brought to its VAT-excluded value (118 at 18 gives 100
        ' in the VAT-included view), because both profits are computed on that value.
        If Xadi = "a_sfiyat" Then
            XOFIYA = XGrid1.X_NULD(celrow, "a_sfiyat")
            If CB_KDV_DAHIL.Checked = True Then
                XKDVO = 1 + XGrid1.X_NULD(celrow, "a_sakdvor") / 100
                If XOFIYA <> 0 Then
                    XOFIYA = XOFIYA / XKDVO
                End If
            End If
            If CB_KDV_HARIC.Checked = True Then
                XOFIYA = XOFIYA
            End If
            ' a_netkar is the markup over a_netfiyat: 100 against 80 gives (100 - 80) * 100 / 80 =
            ' 25. A zero a_netfiyat leaves it at 0.
            If eyazdll4.NULN(XGrid1, celrow, "a_netfiyat") <> 0 Then
                XFIY1 = ((XOFIYA - eyazdll4.NULD(XGrid1, celrow, "a_netfiyat")) * 100) / eyazdll4.NULD(XGrid1, celrow, "a_netfiyat")
            End If
            ' a_ortkar is the markup over a_maliyet by the same formula; while a_maliyet is still
            ' 0, it stays 0.
            If eyazdll4.NULN(XGrid1, celrow, "a_maliyet") <> 0 Then
                XNKAR = ((XOFIYA - eyazdll4.NULD(XGrid1, celrow, "a_maliyet")) * 100) / eyazdll4.NULD(XGrid1, celrow, "a_maliyet")
            End If
            SW = True
            XGrid1.GridView1.SetRowCellValue(celrow, "a_ortkar", XNKAR)
            XGrid1.GridView1.SetRowCellValue(celrow, "a_netkar", XFIY1)
            ' The entered price itself is marked so F_GUNCELLE_Click saves it.
            XGrid1.GridView1.SetRowCellValue(celrow, "a_sfiyatx", "X")
            SW = False
        Else
            SW = True
            XGrid1.GridView1.SetRowCellValue(celrow, Xadi & "x", "X")
            SW = False
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Recalculates a_maliyet, a_ortkar, a_netkar, a_sonalis and a_sonalisnet for every row, with
    ''' one Maliyet call and up to four queries per row. It only writes grid cells and sets no X
    ''' marks, so none of these values is saved.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Dim XOFIYA As Double = 0
        Dim XNFIYA As Double = 0
        Dim XNKAR As Double = 0
        Dim XNKSYT As Double = 0
        Dim Zi As Int32 = 0
        Dim SQ As String = ""
        Dim TBL As New DataTable
        Dim XSONALIS As Double = 0
        Dim XSONALISNET As Double = 0
        Dim D2 As Double = 0
        Dim D3 As Double = 0
        Dim D4 As Double = 0

        ' An empty ETarih becomes today's date and stays set in the field for later runs; it is
        ' the date passed to both Maliyet and doviz_kuru.
        If ETarih = "" Then ETarih = eyazdll4.TTAR.TARIH()
        For Zi = 0 To XGrid1.Rows.Count - 1
            XOFIYA = 0 : XNKAR = 0 : XNKSYT = 0 : D2 = 0 : D3 = 0

            ' The sales price is compared without VAT: in the VAT-included view, 118 at a_sakdvor
            ' 18 becomes 100.
            XNFIYA = XGrid1.X_NULD(Zi, "a_sfiyat")
            If CB_KDV_DAHIL.Checked = True Then
                D2 = XNFIYA : D3 = 1 + (XGrid1.X_NULD(Zi, "a_sakdvor") / 100) : If D2 <> 0 Then D2 = D2 / D3 : XNFIYA = D2
            End If

            If CB_KDV_HARIC.Checked = True Then
                XNFIYA = XNFIYA
            End If

            '-Stokların ortalama maliyeti hesaplanıyor.
            XOFIYA = eyazdll4.Maliyet(eyazdll4.NULN(XGrid1, Zi, "a_id"), 3, ETarih, 0)
            ' The write is silenced, so a_maliyet is not marked with X.
            SW = True
            XGrid1.GridView1.SetRowCellValue(Zi, "a_maliyet", XOFIYA)
            SW = False

            '-Net kar yüzdesine göre ortalama kar hesaplanıyor.
            If XOFIYA = 0 Then
                ' A zero cost gives 0 instead of a division by zero.
                XNKAR = 0
            Else
                ' a_ortkar is the markup on cost: price 120 and cost 100 give (120 - 100) * 100 /
                ' 100 = 20.
                XNKAR = ((XNFIYA - XOFIYA) * 100) / XOFIYA
            End If

            '-Toplam maliyet bedeli üzerinden net kar yüzdesi hesaplanıyor.
            If eyazdll4.NULD(XGrid1, Zi, "a_netfiyat") = 0 Then
                ' A zero a_netfiyat gives 0 instead of a division by zero.
                XNKSYT = 0
            Else
                ' a_netkar is the markup over the document line's net price: 120 against 96 gives
                ' 25.
                XNKSYT = ((XNFIYA - eyazdll4.NULD(XGrid1, Zi, "a_netfiyat")) * 100) / eyazdll4.NULD(XGrid1, Zi, "a_netfiyat")
            End If


            SQ = ""
            ' Picks the newest movement of this stock whose type is one of the listed a_tur values
            ' and whose unit price is not zero; its a_brmfiy becomes the last purchase price.
            SQ = "SELECT TOP 1 " & eyazdll4.KUL.tper & "stkhdet.a_tur, " & eyazdll4.KUL.tper & "stkhdet.a_tarih AS TARIH, " & eyazdll4.KUL.tper & "stkhdet.a_cari_id, " & eyazdll4.KUL.tper &
                                "stkhdet.a_stok_id, " & eyazdll4.KUL.tper & "stkhdet.a_gc, "
            SQ = SQ & " " & eyazdll4.KUL.tper & "stkhdet.a_brmfiy AS Fiyat, " & eyazdll4.KUL.tfrm & "stok.a_fcarp, " & eyazdll4.KUL.tfrm & "stok.a_afkurid, " & eyazdll4.KUL.tfrm & "stok.a_sfkurid"
            SQ = SQ & " FROM " & eyazdll4.KUL.tper & "stkhdet INNER JOIN"
            SQ = SQ & " " & eyazdll4.KUL.tfrm & "stok ON " & eyazdll4.KUL.tper & "stkhdet.a_stok_id = " & eyazdll4.KUL.tfrm & "stok.a_id"
            SQ = SQ & " WHERE "
            SQ = SQ & " (" & eyazdll4.KUL.tper & "stkhdet.a_stok_id = " & eyazdll4.NULN(XGrid1, Zi, "a_id") & ")"
            SQ = SQ & " AND (" & eyazdll4.KUL.tper & "stkhdet.a_tur IN(17, 54, 43, 22, 71, 87, 88))"
            SQ = SQ & " AND (" & eyazdll4.KUL.tper & "stkhdet.a_brmfiy <> 0)"
            SQ = SQ & " ORDER BY " & eyazdll4.KUL.tper & "stkhdet.a_tarih DESC"

            TBL = eyazdll4.SQL_TABLO(SQ)

            ' Type 54 prices are treated as already VAT-included and the other listed types as
            ' VAT-excluded. In the VAT-included view the others get a_alkdvor added (100 at 18
            ' gives 118); in the VAT-excluded view only type 54 is divided (118 gives 100).
            If TBL.Rows.Count > 0 Then
                XSONALIS = eyazdll4.NULD(TBL, 0, "Fiyat")
                If CB_KDV_DAHIL.Checked = True Then
                    Select Case eyazdll4.NULN(TBL, 0, "a_tur")
                        Case 54 '- Dip durumunda KDV eklenmiyor.
                        Case Else
                            D2 = XSONALIS : D3 = XGrid1.X_NULD(Zi, "a_alkdvor") : D4 = (D2 / 100) * D3 : D2 += D4 : XSONALIS = D2
                    End Select

                End If
                If CB_KDV_HARIC.Checked = True Then
                    Select Case eyazdll4.NULN(TBL, 0, "a_tur")
                        Case 54
                            D2 = XSONALIS : D3 = 1 + (XGrid1.X_NULD(Zi, "a_alkdvor") / 100) : D2 /= D3 : XSONALIS = D2
                    End Select
                End If
            Else
                ' Without such a movement, the stock's own a_afiyat is used.
                SQ = ""
                SQ = "SELECT a_id, a_kod, a_afkurid, a_sfkurid, a_afiyat as Fiyat"
                SQ = SQ & " FROM " & eyazdll4.KUL.tfrm & "stok"
                SQ = SQ & " WHERE (a_id = " & eyazdll4.NULN(XGrid1, Zi, "a_id") & ")"

                TBL = eyazdll4.SQL_TABLO(SQ)
                If TBL.Rows.Count > 0 Then
                    XSONALIS = eyazdll4.NULD(TBL, 0, "Fiyat")
                    ' A nonzero a_afkurid multiplies the price by what doviz_kuru returns for that
                    ' id on ETarih; a value of 0 leaves the price unchanged.
                    If eyazdll4.NULN(TBL, 0, "a_afkurid") <> 0 Then
                        XSONALIS = XSONALIS * eyazdll4.doviz_kuru(eyazdll4.NULN(TBL, 0, "a_afkurid"), ETarih)
                    End If
                    ' Here the stock's a_kdvdh decides the conversion, as in Grid_Doldur: H gains
                    ' VAT in the VAT-included view and D loses it in the VAT-excluded view. The D
                    ' and H Cases with no statements change nothing.
                    If CB_KDV_DAHIL.Checked = True Then
                        Select Case XGrid1.X_NULA(Zi, "a_kdvdh")
                            Case "D" '' Durumda bir dönüşüm yapmaya gerek yok.
                        End Select

                        Select Case XGrid1.X_NULA(Zi, "a_kdvdh")
                            Case "H" : D2 = XSONALIS : D3 = XGrid1.X_NULD(Zi, "a_alkdvor") : D4 = (D2 / 100) * D3 : D2 += D4 : XSONALIS = D2
                        End Select
                    End If
                    If CB_KDV_HARIC.Checked = True Then
                        Select Case XGrid1.X_NULA(Zi, "a_kdvdh")
                            Case "D" : D2 = XSONALIS : D3 = 1 + (XGrid1.X_NULD(Zi, "a_alkdvor") / 100) : D2 /= D3 : XSONALIS = D2
                        End Select
                    End If
                    Select Case XGrid1.X_NULA(Zi, "a_kdvdh")
                        Case "H" ''- Durumda Dövriz Çevrime gerek yok
                    End Select
                End If
            End If

            SQ = ""
            ' Uses the same filter and order as the query above, and also reads a_tutar, a_kdvtut
            ' and a_mik to get a net unit price.
            SQ = "SELECT TOP 1 " & eyazdll4.KUL.tper & "stkhdet.a_tur, " & eyazdll4.KUL.tper & "stkhdet.a_tarih AS TARIH, " & eyazdll4.KUL.tper & "stkhdet.a_cari_id, " & eyazdll4.KUL.tper & "stkhdet.a_stok_id, " & eyazdll4.KUL.tper & "stkhdet.a_gc, "
            SQ = SQ & " " & eyazdll4.KUL.tper & "stkhdet.a_brmfiy AS Fiyat, " & eyazdll4.KUL.tfrm & "stok.a_fcarp, " & eyazdll4.KUL.tfrm & "stok.a_afkurid, " & eyazdll4.KUL.tfrm & "stok.a_sfkurid, "
            SQ = SQ & " " & eyazdll4.KUL.tper & "stkhdet.a_tutar AS Tutar, "
            SQ = SQ & " " & eyazdll4.KUL.tper & "stkhdet.a_kdvtut AS Kdvsi, "
            SQ = SQ & " " & eyazdll4.KUL.tper & "stkhdet.a_mik AS Miktar"
            SQ = SQ & " FROM " & eyazdll4.KUL.tper & "stkhdet INNER JOIN"
            SQ = SQ & " " & eyazdll4.KUL.tfrm & "stok ON " & eyazdll4.KUL.tper & "stkhdet.a_stok_id = " & eyazdll4.KUL.tfrm & "stok.a_id"
            SQ = SQ & " WHERE "
            SQ = SQ & " (" & eyazdll4.KUL.tper & "stkhdet.a_stok_id = " & eyazdll4.NULN(XGrid1, Zi, "a_id") & ")"
            SQ = SQ & " AND (" & eyazdll4.KUL.tper & "stkhdet.a_tur IN("
            SQ = SQ & " " & 17 & ","
            SQ = SQ & " " & 54 & ","
            SQ = SQ & " " & 43 & ","
            SQ = SQ & " " & 22 & ","
            SQ = SQ & " " & 71 & ","
            SQ = SQ & " " & 87 & ","
            SQ = SQ & " " & 88 & "))"

            SQ = SQ & " AND (" & eyazdll4.KUL.tper & "stkhdet.a_brmfiy <> 0)"
            SQ = SQ & " ORDER BY " & eyazdll4.KUL.tper & "stkhdet.a_tarih DESC"

            TBL = eyazdll4.SQL_TABLO(SQ)

            If TBL.Rows.Count > 0 Then
                ' Net unit price of that movement: a_tutar 1180, a_kdvtut 180 and a_mik 10 give
                ' 100. It is without VAT for every type, 54 included, so only the VAT-included
                ' view changes it.
                XSONALISNET = (eyazdll4.NULD(TBL, 0, "Tutar") - eyazdll4.NULD(TBL, 0, "Kdvsi")) / eyazdll4.NULD(TBL, 0, "Miktar")
                ' Purchase VAT is added with the same formula as for a_sonalis: 100 at a_alkdvor
                ' 18 gives 118.
                If CB_KDV_DAHIL.Checked = True Then
                    D2 = XSONALISNET : D3 = XGrid1.X_NULD(Zi, "a_alkdvor") : D4 = (D2 / 100) * D3 : D2 += D4 : XSONALISNET = D2
                End If
            Else
                ' The net price falls back to the same stock a_afiyat and the same conversions as
                ' a_sonalis, so the two columns match when the stock has no qualifying movement.
                SQ = ""
                SQ = "SELECT a_id, a_kod, a_afkurid, a_sfkurid, a_afiyat as Fiyat"
                SQ = SQ & " FROM " & eyazdll4.KUL.tfrm & "stok"
                SQ = SQ & " WHERE (a_id = " & eyazdll4.NULN(XGrid1, Zi, "a_id") & ")"

                TBL = eyazdll4.SQL_TABLO(SQ)
                If TBL.Rows.Count > 0 Then
                    XSONALISNET = eyazdll4.NULD(TBL, 0, "Fiyat")
                    If eyazdll4.NULN(TBL, 0, "a_afkurid") <> 0 Then
                        XSONALISNET = XSONALISNET * eyazdll4.doviz_kuru(eyazdll4.NULN(TBL, 0, "a_afkurid"), ETarih)
                    End If
                    If CB_KDV_DAHIL.Checked = True Then
                        Select Case XGrid1.X_NULA(Zi, "a_kdvdh")
                            Case "D" '' Durumda bir dönüşüm yapmaya gerek yok.
                        End Select

                        Select Case XGrid1.X_NULA(Zi, "a_kdvdh")
                            Case "H" : D2 = XSONALISNET : D3 = XGrid1.X_NULD(Zi, "a_alkdvor") : D4 = (D2 / 100) * D3 : D2 += D4 : XSONALISNET = D2
                        End Select
                    End If
                    If CB_KDV_HARIC.Checked = True Then
                        Select Case XGrid1.X_NULA(Zi, "a_kdvdh")
                            Case "D" : D2 = XSONALISNET : D3 = 1 + (XGrid1.X_NULD(Zi, "a_alkdvor") / 100) : D2 /= D3 : XSONALISNET = D2
                        End Select
                    End If
                    Select Case XGrid1.X_NULA(Zi, "a_kdvdh")
                        Case "H" ''- Durumda Dövriz Çevrime gerek yok
                    End Select
                End If
            End If
            ' All four results are written silenced, so none of them is marked or triggers a
            ' recompute.
            SW = True
            XGrid1.GridView1.SetRowCellValue(Zi, "a_ortkar", XNKAR)
            XGrid1.GridView1.SetRowCellValue(Zi, "a_netkar", XNKSYT)
            XGrid1.GridView1.SetRowCellValue(Zi, "a_sonalis", XSONALIS)
            XGrid1.GridView1.SetRowCellValue(Zi, "a_sonalisnet", XSONALISNET)
            SW = False
        Next
    End Sub

    ''' <summary>
    ''' Reloads the grid from the database, discarding unsaved edits and marks, and recomputes the
    ''' extra columns when CheckBox1 is checked.
    ''' </summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Grid_Doldur()
        If CheckBox1.Checked = True Then
            SimpleButton2.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Runs on both checking and unchecking. A refill is required because every displayed price was
    ''' converted for the previous view.
    ''' </summary>
    Private Sub CB_KDV_HARIC_CheckedChanged(sender As Object, e As EventArgs) Handles CB_KDV_HARIC.CheckedChanged
        If XONAY = True Then
            Grid_Doldur()
            If CheckBox1.Checked = True Then
                SimpleButton2.PerformClick()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same reload for the VAT-included box, guarded by XONAY in the same way.
    ''' </summary>
    Private Sub CB_KDV_DAHIL_CheckedChanged(sender As Object, e As EventArgs) Handles CB_KDV_DAHIL.CheckedChanged
        If XONAY = True Then
            Grid_Doldur()
            If CheckBox1.Checked = True Then
                SimpleButton2.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checking the box recomputes at once; unchecking only stops the automatic recompute after
    ''' later reloads.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            SimpleButton2.PerformClick()
        End If
    End Sub

    Private Sub XGrid1_Load(sender As Object, e As EventArgs) Handles XGrid1.Load

    End Sub

End Class
