' Configures the shared lookup dialog for one kind of record before it is shown. YUKLE picks the
' table, column list, caption and search and status choices from the key, then builds the search
' combo boxes and grid columns. Table names are a prefix from KUL plus a fixed or key-derived
' name. The Shown handler then runs XBUL against that setup, so YUKLE must be called before the
' dialog is displayed.
Imports eyaz.eyazdll4

Partial Public Class A_YARDIM
    ''' <summary>
    ''' Sets the lookup up for one kind of record (KEY): the table and columns that XBUL lists
    ''' (TABLO, ALANS), the caption, the search fields and comparisons, and the status choices
    ''' that XBUL filters on. The list itself is read when the window opens, so values a caller
    ''' sets after YUKLE (URETIM_TUR, sube_id, ...) still count. Every list has a_id, a_kod and
    ''' a_adi, which SEC_TIK hands back as ID, KOD and ADI.
    ''' </summary>
    Public Sub YUKLE(ByVal Anahtar As String)
        Dim Baslik As String = ""
        Dim Ek_Alan As String = ""
        Dim Durumlar() As String = Nothing
        ' Arama supplies both the search-field choices and the headers of the code and name
        ' columns, so every case must leave it with at least two entries.
        Dim Arama() As String = {"Kodu", "Adı"}
        KEY = Anahtar
        ' Each call resets the column list, so a second YUKLE on the same form does not keep
        ' another key's extra columns.
        ALANS = "a_id, a_kod, a_adi"
        Select Case KEY
            Case "HPLAN_Y"
                TABLO = KUL.tfrm & "muhpln" : Baslik = "Hesap Planı" : Ek_Alan = "a_tur"
                Durumlar = {XL_Tumu, LX_MUHANAHESAP, LX_MUHTALIHESAP}
            Case "BANKA_Y"
                ' The KART alias on the table makes bare column names ambiguous for XBUL, so the
                ' next line qualifies them.
                TABLO = KUL.tfrm & "banka AS KART" : Baslik = "Bankalar"
                ALANS = "KART.a_id, KART.a_kod, KART.a_adi"
                Durumlar = {XL_Tumu, XL_Pasif, XL_Aktif}
            Case "KASA_Y" : TABLO = KUL.tfrm & "kasa" : Baslik = "Kasalar"
            Case "AMBAR_Y" : TABLO = KUL.tfrm & "ambar" : Baslik = "Depolar"
            Case "PERSONEL_Y"
                TABLO = KUL.tfrm & "personel" : Baslik = "Personel" : Ek_Alan = "a_statu"
                Durumlar = {XL_Tumu, XL_Aktif, XL_Pasif}
            Case "YAYIN_EVI_Y" : TABLO = KUL.tfrm & "yayinevi" : Baslik = "Satıcılar"
            Case "YAZAR_Y" : TABLO = KUL.tfrm & "yazar" : Baslik = "Eser Sahipleri"
            Case "AGAC_Y"
                TABLO = KUL.tper & "uagacmas" : Baslik = "Ürün Ağaçları"
                ' The name column is a_sipadi here, so it is aliased to a_adi for the grid and for
                ' SEC_TIK.
                ALANS = "a_id, a_kod, a_sipadi AS a_adi, a_id AS a_rid"
                Durumlar = {XL_Tumu}
            Case "idsinif_Y" : TABLO = KUL.tfrm & "idsinif" : Baslik = "İthalat / İhracat Sınıfları"
            Case "OTV_Y" : TABLO = KUL.tfrm & "otv" : Baslik = "ÖTV Tanımları" : Ek_Alan = "a_oran"
            Case "ID_DEPAR_Y" : TABLO = KUL.tfrm & "iddep" : Baslik = "Departmanlar"
            Case "TEK_OZEL_Y" : TABLO = KUL.tfrm & "Tekozmas" : Baslik = "Teklif Özel Alanları"
            Case "TEK_DURUM_Y" : TABLO = KUL.tfrm & "Tekdur" : Baslik = "Teklif Durumları"
            Case "SUBE_Y" : TABLO = KUL.tfrm & "sube" : Baslik = "Şubeler"
            Case "STOKTUR_Y", "STOKTUR1_Y", "STOKTUR2_Y", "STOKTUR3_Y"
                ' The key becomes the table name by dropping "_Y" and lowercasing, for example
                ' "STOKTUR2_Y" gives the prefix plus "stoktur2".
                TABLO = KUL.tfrm & Replace(KEY, "_Y", "").ToLowerInvariant : Baslik = "Stok Grupları"
                Durumlar = {XL_Tumu, XL_Aktif, XL_Pasif}
            Case "ODETUR_Y" : TABLO = KUL.tfrm & "odetur" : Baslik = "Ödeme Türleri"
            Case "ODEMEPL_Y" : TABLO = KUL.tfrm & "odepln" : Baslik = "Ödeme Planları"
            Case "KULLANICI_Y" : TABLO = "tbl_user" : Baslik = "Kullanıcılar"
            Case "FIRMA_Y" : TABLO = "tbl_firma" : Baslik = "Firmalar"
            Case "DOVIZ_Y" : TABLO = "tbl_doviz" : Baslik = "Dövizler"
            Case "ULKE_Y" : TABLO = "tbl_ulke" : Baslik = "Ülkeler"
            Case "AVUKAT_Y" : TABLO = KUL.tfrm & "avukat" : Baslik = "Avukatlar"
            Case "POSTAKODU_Y"
                TABLO = "tbl_postakodu" : Baslik = "Posta Kodları"
                ' Only the first two labels become grid headers, so "Şehir" is offered as a search
                ' field while a_sehir gets no grid column.
                ALANS = "a_id, a_kod, a_adres AS a_adi, a_sehir" : Arama = {"Kodu", "Adres", "Şehir"}
            Case "OZELGUN_Y" : TABLO = KUL.tfrm & "ozelguntan" : Baslik = "Özel Günler"
            Case "Meslek_Y" : TABLO = KUL.tfrm & "meslek" : Baslik = "Meslekler"
            Case "Bölüm_Y" : TABLO = KUL.tfrm & "bolum" : Baslik = "Bölümler"
            Case "Görev_Y" : TABLO = KUL.tfrm & "gorev" : Baslik = "Görevler"
            Case "MESAJTIP_Y" : TABLO = KUL.tfrm & "mesajtip" : Baslik = "Mesaj Tipleri"
            Case "HAREKETTUR_Y" : TABLO = KUL.tfrm & "harekettur" : Baslik = "Hareket Türleri"
            Case "FATURATUR_Y" : TABLO = KUL.tfrm & "faturatur" : Baslik = "Fatura Türleri"
            Case "Departman_Y" : TABLO = KUL.tfrm & "Departman" : Baslik = "Departmanlar"
            Case "Birim_Y" : TABLO = KUL.tfrm & "birim" : Baslik = "Birimler"
            Case "KARTOTEKS_Y" : TABLO = KUL.tfrm & "kartoteks" : Baslik = "Kartoteks"
            Case "MAS_MER_Y" : TABLO = KUL.tfrm & "masmer" : Baslik = "Masraf Merkezleri"
            Case "MAS_YER_Y" : TABLO = KUL.tfrm & "masyer" : Baslik = "Masraf Yerleri"
            Case "PSABLON_Y" : TABLO = KUL.tfrm & "psablon" : Baslik = "Puantaj Şablonları"
            Case "PuantajGrup_Y" : TABLO = KUL.tfrm & "PuantajGrup" : Baslik = "Puantaj Grupları"
            Case "FLISTE_Y" : TABLO = KUL.tfrm & "flistem" : Baslik = "Fiyat Listeleri"
            Case "CARIHT_Y", "CARIHG_Y"
                ' cariht / carihg yalnız a_adi tutar: adı hem kodu hem adıdır.
                TABLO = "(SELECT 0 AS a_id, a_adi AS a_kod, a_adi FROM " & KUL.tfrm & Replace(KEY, "_Y", "").ToLowerInvariant & ") AS T"
                Baslik = If(KEY = "CARIHT_Y", "Cari Hesap Türleri", "Cari Hesap Grupları")
            Case Else
                ' Any other key is turned into a table name the same way as the stock groups, with
                ' no caption, no extra column and no status filter.
                TABLO = KUL.tfrm & Replace(KEY, "_Y", "").ToLowerInvariant
        End Select
        ' The extra field goes last, for example "a_id, a_kod, a_adi, a_tur" for the account plan,
        ' and gets its own grid column below.
        If Ek_Alan <> "" Then ALANS &= ", " & Ek_Alan
        Me.Text = Sozlukde_Bul(Baslik, L_LISAN)

        ComboBox1.Items.Clear()
        For Each A As String In Arama
            ComboBox1.Items.Add(Sozlukde_Bul(A, L_LISAN))
        Next
        ' With two or more search fields the second one (name or address) is preselected. With
        ' only one, the first is used.
        ComboBox1.SelectedIndex = If(Arama.Length > 1, 1, 0)
        ComboBox4.Items.Clear()
        For Each A As String In New String() {"Benzer", "Eşit", "Eşit Değil", "Büyük", "Küçük"}
            ComboBox4.Items.Add(Sozlukde_Bul(A, L_LISAN))
        Next
        ' The first comparison, "Benzer", is preselected.
        ComboBox4.SelectedIndex = 0

        ComboBox2.Items.Clear()
        ' Keys without status choices leave the status box empty and hide it and its label.
        If Durumlar IsNot Nothing Then
            ComboBox2.Items.AddRange(Durumlar)
            ComboBox2.SelectedIndex = 0
        End If
        ComboBox2.Visible = Durumlar IsNot Nothing
        Label5.Visible = Durumlar IsNot Nothing
        Label5.Text = Sozlukde_Bul("Durum", L_LISAN)

        Dim G_Font As New Font("Arial", 8, FontStyle.Bold)
        DGV1.X_Kolon_Ekle("T", 0, "Id", "a_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, G_Font)
        ' Columns are bound by field name, so they depend on ALANS always yielding a_id, a_kod and
        ' a_adi.
        DGV1.X_Kolon_Ekle("T", 1, Sozlukde_Bul(Arama(0), L_LISAN), "a_kod", 120, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G_Font)
        DGV1.X_Kolon_Ekle("T", 2, Sozlukde_Bul(Arama(1), L_LISAN), "a_adi", 300, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G_Font)
        If Ek_Alan <> "" Then
            ' The extra column's header is the raw field name, without the dictionary lookup the
            ' other headers get.
            DGV1.X_Kolon_Ekle("T", 3, Ek_Alan, Ek_Alan, 100, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G_Font)
        End If
        ' The grid design is applied only after every column has been added.
        DGV1.X_Tasarim_Yukle()
    End Sub

    Private Sub A_YARDIM_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' The search runs only if YUKLE has set a key. Otherwise the grid stays empty, and focus
        ' still goes to the search box for typing.
        If KEY <> "" Then XBUL_Click(sender, e)
        TextBox1.Focus()
    End Sub
End Class
