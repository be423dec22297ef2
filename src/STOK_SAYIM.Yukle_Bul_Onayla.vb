Imports eyaz.eyazdll4

' Members of the stock count form that its other pieces call: the start
' of the form (grid columns named as the pieces read them, the lists the pieces choose from) and
' the "Bul" list of count documents (stsaymas).
Partial Public Class STOK_SAYIM

    ''' <summary>The form's controls are made by InitializeComponent (the designer piece), which nothing else calls.</summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub STOK_SAYIM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim fnt As New Font("Arial", 9, FontStyle.Regular)
        DGV1.X_Kolon_Ekle("T", 0, "İşlem No", "a_id", 70, 10, "0", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 1, "Belge No", "a_bno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 2, "Tarih", "a_tarih", 90, 10, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 3, "Depo Id", "a_depo_id", 20, 10, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 4, "Depo", "a_adi", 150, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 5, "Açıklama", "a_ack", 250, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 6, "Tutar", "a_tutar", 100, 20, "0", "##,##0.00", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 7, "Onay", "a_kesin", 20, 10, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Tasarim_Yukle()

        DGV2.X_Kolon_Ekle("T", 0, "İşlem No", "a_id", 20, 10, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 1, "Sıra", "a_sira", 50, 10, "0", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 2, "Stok Id", "a_stok_id", 20, 10, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 3, "Stok Kodu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 4, "Stok Adı", "a_adi", 200, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 5, "Depo Miktarı", "a_mevcut", 90, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 6, "Sayım Miktarı", "a_sayilan", 90, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 7, "Fark Miktar", "a_miktar", 90, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 8, "A.Br.Fiyat", "a_fiyat", 90, 20, "0", "##,##0.00", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 9, "Tutar", "a_tutar", 90, 20, "0", "##,##0.00", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Kolon_Ekle("T", 10, "Ref", "a_reftip", 20, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV2.X_Tasarim_Yukle()

        DGV5.X_Kolon_Ekle("T", 0, "Stok Id", "a_id", 20, 10, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV5.X_Kolon_Ekle("T", 1, "Stok Kodu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV5.X_Kolon_Ekle("T", 2, "Stok Adı", "a_adi", 200, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV5.X_Kolon_Ekle("T", 3, "Ref", "a_reftip", 20, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV5.X_Kolon_Ekle("T", 4, "Kalan", "a_kalan", 90, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV5.X_Kolon_Ekle("T", 5, "Alış Fiyatı", "a_afiyat", 90, 20, "0", "##,##0.00", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV5.X_Kolon_Ekle("T", 6, "Satış Fiyatı", "a_sfiyat", 90, 20, "0", "##,##0.00", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        DGV5.X_Tasarim_Yukle()

        depo_doldur(ComboBox1)
        ' The depot box looks up warehouses (HL_LISTE reads the kind from T_BASLIK.Tag).
        HL_LISTE1.T_BASLIK.Tag = "AMBAR_Y"
        Ttextbox1.TextBox1.Text = "01.01." & TTAR.SENE(TTAR.TARIH)
        Ttextbox2.TextBox1.Text = TTAR.TARIH()

        ' Button12 matches these texts to filter the lines.
        ComboBox2.Items.Clear()
        ComboBox2.Items.Add(XL_Tumu)
        ComboBox2.Items.Add(Sozlukde_Bul("Tamam Olanlar", L_LISAN))
        ComboBox2.Items.Add(Sozlukde_Bul("Fazla Olanlar", L_LISAN))
        ComboBox2.Items.Add(Sozlukde_Bul("Eksik Olanlar", L_LISAN))
        ComboBox2.Items.Add(Sozlukde_Bul("Sıfır Olanlar", L_LISAN))
        ComboBox2.SelectedIndex = 0

        ' The index is the price list FIYAT_BUL_X reads; Yenile starts on the first sale price.
        ComboBox4.Items.Clear()
        For Each FIYAT As String In New String() {XL_Fiyat00, XL_Fiyat01, XL_Fiyat02, XL_Fiyat03, XL_Fiyat04, XL_Fiyat05, XL_Fiyat06, XL_Fiyat07}
            ComboBox4.Items.Add(FIYAT)
        Next

        ' Button15 matches these texts to choose which stocks it sets to zero.
        ComboBox5.Items.Clear()
        ComboBox5.Items.Add(XL_Tumu)
        ComboBox5.Items.Add(Sozlukde_Bul("Negatif", L_LISAN))
        ComboBox5.Items.Add(Sozlukde_Bul("Pozitif", L_LISAN))
        ComboBox5.SelectedIndex = 0

        Yenile("LOAD")
        Button2_Click(sender, e)
        TabControl1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Lists the count documents dated in the range, narrowed by warehouse (ComboBox1, 'all' = 0),
    ''' document number (TextBox1) and receipt number (TextBox2) when given.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim SQL As String
        Dim PRM As New List(Of Object)
        SQL = "SELECT SAY.a_id, SAY.a_bno, SAY.a_tarih, SAY.a_depo_id, DEPO.a_adi, SAY.a_ack, SAY.a_tutar, SAY.a_kesin"
        SQL &= " FROM " & KUL.tper & "stsaymas AS SAY LEFT OUTER JOIN " & KUL.tfrm & "ambar AS DEPO ON SAY.a_depo_id = DEPO.a_id"
        SQL &= " WHERE SAY.a_tarih >= @T1 AND SAY.a_tarih <= @T2"
        PRM.AddRange({"@T1", TTAR.TR2UK(Ttextbox1.TextBox1.Text), "@T2", TTAR.TR2UK(Ttextbox2.TextBox1.Text)})
        If Val(ComboBox1.SelectedValue) <> 0 Then
            SQL &= " AND SAY.a_depo_id = @DEPO"
            PRM.AddRange({"@DEPO", CLng(Val(ComboBox1.SelectedValue))})
        End If
        If Val(TextBox1.Text) <> 0 Then
            SQL &= " AND SAY.a_id = @ID"
            PRM.AddRange({"@ID", CLng(Val(TextBox1.Text))})
        End If
        If Trim(TextBox2.Text) <> "" Then
            SQL &= " AND SAY.a_bno = @BNO"
            PRM.AddRange({"@BNO", Trim(TextBox2.Text)})
        End If
        SQL &= " ORDER BY SAY.a_tarih DESC, SAY.a_id DESC"
        Dim TABLO As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, PRM.ToArray)
        DGV1.DataSource = TABLO
        Label19.Text = TABLO.Rows.Count
    End Sub

    ''' <summary>
    ''' Onayla books the saved count: Fis_Ekle writes the surplus (entry slip 8) and the shortage (exit slip 4) of the
    ''' plain stocks, Fis_Ekle_Seri_Lot adds the lot stocks to those slips, and the count keeps both slip ids and is
    ''' marked approved. Onay İptal takes both slips out again (Fis_Sil) and frees the count.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox3.Enabled = True Then SORU("Uyarı", "Belge henüz kaydedilmemiş", "T") : Exit Sub
        Dim G As Int64 = -1, C As Int64 = -1, DURUM As String = Button1.Text
        If DURUM = XL_ONAYLA Then
            G = Fis_Ekle("G") : C = Fis_Ekle("C")
            Fis_Ekle_Seri_Lot(G, C)
        Else
            Fis_Sil("G", LG_ID.Text) : Fis_Sil("C", LC_ID.Text)
        End If
        Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "stsaymas SET a_kesin = @K, a_gfisid = @G, a_cfisid = @C WHERE a_id = @ID",
            "@K", If(DURUM = XL_ONAYLA, 1, 0), "@G", G, "@C", C, "@ID", CLng(Val(TextBox3.Text)))
        LG_ID.Text = G : LC_ID.Text = C
        Onay_Durum(DURUM)
        Button2_Click(sender, e)
    End Sub

    ''' <summary>Ekle: İşlem sayfasında yeni bir sayım (Yenile numarasını verir), STOK_ISLEM_G'nin Ekle'si gibi.</summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Yenile("Button3")
        TabControl1.SelectedTab = TabControl1.TabPages(1)
    End Sub

    ''' <summary>
    ''' Kapat: kaydedilmemiş yeni sayım sorulur; Yenile düzeltilen sayımın kilidini açar, liste sayfası (Düzelt'in
    ''' kapattığı) açılır ve yeniden listelenir.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        If TextBox3.Enabled AndAlso SORU("Dikkat", "Yeni belgeyi kaydetmeden çıkmak istiyormusunuz ? ", "HE") = XL_Hayir Then Exit Sub
        Yenile("Button8")
        TabControl1.TabPages(0).Enabled = True
        TabControl1.SelectedTab = TabControl1.TabPages(0)
        Button2_Click(sender, e)
    End Sub

End Class
