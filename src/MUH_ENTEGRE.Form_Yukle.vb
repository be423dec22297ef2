' Prepares the accounting-integration screen when the form loads. It sets a default date range,
' fills each document-type grid through its own loader, and builds the error grid's columns along
' with the table behind them. It then fills the option combo boxes, mostly with captions passed
' through Sozlukde_Bul. Stored date filters are read after the defaults are set. The branch,
' template and source routines run after ComboBox3's display and value members are set, and
' Lisan_Yukle runs last.
Imports eyaz.eyazdll4

Partial Public Class MUH_ENTEGRE
    Inherits System.Windows.Forms.Form

    Private Sub MUH_ENTEGRE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Cmd As String : Dim DT_Temp As New DataTable

        ' The two boxes get fixed first-day and last-day prefixes in day.month form, followed by
        ' whatever TTAR.S_SENE returns for TTAR.TARIH.
        TbTarih1.Text = "01.01." & TTAR.S_SENE(TTAR.TARIH)
        TbTarih2.Text = "31.12." & TTAR.S_SENE(TTAR.TARIH)

        ALIS_FAT_GRID_YUKLE() : SATIS_FAT_GRID_YUKLE()

        KASA_GRID_YUKLE() : BANKA_GRID_YUKLE() : CEK_SENET_GRID_YUKLE() : BorcAlacak_Grid_Yukle()
        Smm_Grid_Yukle() : CARI_VIRMAN_GRID_YUKLE() : Bordro_Grid_Yukle() : GiderPusulasi_Grid_Yukle() : DovizDeger_Grid_Yukle() : Personel_Grid_Yukle() : UretimGiris_Grid_Yukle() : UretimCikis_Grid_Yukle()

        '' HATA GRİD HAZIRLANIYOR 

        Dim GR3_BASLIK As New Font("Arial", 8, FontStyle.Bold)

        ' Columns are added at indexes 0 to 3. The Evrak Id column is given width 0 and passes
        ' False where the other three pass True.
        DGV_Hata.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 90, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, GR3_BASLIK)
        DGV_Hata.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, GR3_BASLIK)
        DGV_Hata.X_Kolon_Ekle("T", 2, "Kodu", "a_kod", 150, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, GR3_BASLIK)
        DGV_Hata.X_Kolon_Ekle("T", 3, "Adı", "a_adi", 200, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, GR3_BASLIK)

        ' These column names repeat the data names given to the grid columns above, so renaming
        ' one side means renaming the other.
        DT_Hata.Columns.Add("a_tur", GetType(String))
        DT_Hata.Columns.Add("a_id", GetType(Integer))
        DT_Hata.Columns.Add("a_kod", GetType(String))
        DT_Hata.Columns.Add("a_adi", GetType(String))

        ' FATURA TÜRÜ LİSTELENİYOR
        Cmd = "Select a_id,  a_adi"
        ' KUL.tfrm is prefixed to the table name, so the query reads whichever faturatur table
        ' that prefix selects.
        Cmd &= " From " & KUL.tfrm & "faturatur"
        Cmd &= " Order By a_adi"

        DT_Temp = SQL_TABLO(Cmd)

        CB_FatTur.Items.Clear()
        CB_FatTur.DisplayMember = "a_adi"
        CB_FatTur.ValueMember = "a_id"
        ' DisplayMember and ValueMember are set before DataSource, so the combo shows a_adi and
        ' returns a_id.
        CB_FatTur.DataSource = DT_Temp

        ' Tümü Ekleniyor
        DT_Temp.Rows.Add({0, XL_Tumu})
        ' The row with id 0 is added after binding and is not part of the sorted query result, so
        ' it shows at the end of the list. Selecting value 0 makes it the default.
        CB_FatTur.SelectedValue = 0

        ComboBox2.Items.Clear()
        ComboBox2.Items.Add(Sozlukde_Bul("Ayrı Kalacak", L_LISAN))
        ComboBox2.Items.Add(Sozlukde_Bul("Belge Bazında Birleşir", L_LISAN))
        ' Index 1 defaults to the second entry.
        ComboBox2.SelectedIndex = 1

        ComboBox4.Items.Clear()
        ComboBox4.Items.Add(Sozlukde_Bul("Otomatik Açıklama Kullanılacak", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Fişdeki Açıklama Kullanılacak", L_LISAN))
        ComboBox4.SelectedIndex = 0

        ComboBox6.Items.Clear()
        ComboBox6.Items.Add(Sozlukde_Bul("Alış Faturaları + İadeleri", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Satış Faturaları + İadeleri", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Kasa İşlemleri", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Banka İşlemleri", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Çek / Senet İşlemleri", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Borç / Alacak Dekontları", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Alınan Serbest Meslek Makbuzu", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Cari Virman Fişleri", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Bordro", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Gider Pusulası", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Döviz Değerleme", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Personel İşlemleri", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Üretimden Giriş", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Üretime Çıkış", L_LISAN))
        ' These fourteen entries, index 0 to 13, follow the same order as the grid loaders called
        ' at the top of this method.
        ComboBox6.SelectedIndex = 0

        ComboBox7.Items.Clear()
        ComboBox7.Items.Add(Sozlukde_Bul("Entegre Edilen Evrağı Tekrar Entegre Etme", L_LISAN))
        ComboBox7.Items.Add(Sozlukde_Bul("Entegre Edilen Evrağı Tekrar Entegre Et", L_LISAN))
        ' Index 0 defaults to not integrating already-integrated documents again.
        ComboBox7.SelectedIndex = 0

        Dim DT_Temp2 As New DataTable
        DT_Temp2.Columns.Add("a_id", GetType(Integer))
        DT_Temp2.Columns.Add("a_adi", GetType(String))
        ' Ids 1 to 7 are what CB_Gunsay returns as its value. These captions are fixed strings and
        ' are not passed through Sozlukde_Bul.
        DT_Temp2.Rows.Add({1, "1 Gün"})
        DT_Temp2.Rows.Add({2, "2 Gün"})
        DT_Temp2.Rows.Add({3, "3 Gün"})
        DT_Temp2.Rows.Add({4, "4 Gün"})
        DT_Temp2.Rows.Add({5, "5 Gün"})
        DT_Temp2.Rows.Add({6, "6 Gün"})
        DT_Temp2.Rows.Add({7, "7 Gün"})

        CB_Gunsay.Items.Clear()
        CB_Gunsay.DisplayMember = "a_adi"
        CB_Gunsay.ValueMember = "a_id"
        CB_Gunsay.DataSource = DT_Temp2

        ComboBox8.Items.Clear()
        ComboBox8.Items.Add(Sozlukde_Bul("Birebir Entegrasyon", L_LISAN))
        ComboBox8.Items.Add(Sozlukde_Bul("Toplu Enregrasyon", L_LISAN))
        ComboBox8.SelectedIndex = 0

        ' TARIH_FILTE_OKU is called with 1 and 2 and the form's name. This runs after the defaults
        ' above were written to TbTarih1 and TbTarih2.
        TbTarih1.TextBox1.Text = TARIH_FILTE_OKU(1, Me.Name)
        TbTarih2.TextBox1.Text = TARIH_FILTE_OKU(2, Me.Name)

        ' Unlike the other combos, CB_Entegre is not cleared before its items are added.
        CB_Entegre.Items.Add(XL_Tumu)
        CB_Entegre.Items.Add(XL_Evet)
        CB_Entegre.Items.Add(XL_Hayir)
        CB_Entegre.SelectedIndex = 0

        ComboBox3.DisplayMember = "a_adi"
        ComboBox3.ValueMember = "a_id"
        SUBE_DOLDUR()
        SABLON_DOLDUR()
        Gelen_Yer_Sec()

        Me.Location = New Point(0, 0)

        ' Runs after every control and item above has been created.
        Lisan_Yukle("T-SET", Me)

    End Sub
End Class
