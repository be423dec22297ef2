Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class FListe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Listenin satır ızgarası (XGrid1): stok (kod düğmesiyle seçilir), fiyat, altı iskonto ve döviz; alanlar
    ''' flisted'in (fiyat bulma X_Fiyat_Getir'in okuduğu) alanlarıdır. Liste ızgarası DGV1'i Load kurar.
    ''' </summary>
    Sub Grid1_Yukle()
        Dim FF As New Font("Arial", 8, FontStyle.Bold)
        XGrid1.X_Kolon_Ekle("T", 0, "@a_stok_id", "a_stok_id", 20, 10, "0", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid1.X_Kolon_Ekle("BT", 1, "Stok Kodu", "SKOD", 120, 50, "", "", 0, False, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid1.X_Kolon_Ekle("T", 2, "Stok Adı", "SADI", 220, 200, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid1.X_Kolon_Ekle("HMZ", 3, "Fiyat", "a_fiyat", 90, 15, "0", "##,###.#0##", 4, False, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        For I As Integer = 1 To 6
            XGrid1.X_Kolon_Ekle("HMZ", 3 + I, "İsk." & I, "a_isk" & I, 60, 15, "0", "##0.##", 4, False, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        Next
        XGrid1.X_Kolon_Ekle("T", 10, "@a_did", "a_did", 20, 10, "0", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid1.X_Tasarim_Yukle()
        ' Several lines are selected for the buttons that work on the selected ones (Seçilen Satırları Sil, Seçilenlerin Fiyatlarını Güncelle, +).
        XGrid1.GridView1.OptionsSelection.MultiSelect = True
    End Sub

    ''' <summary>Yeni liste için kart alanlarını boşaltır: tarihler bugün (günün başı / sonu), şube kullanıcının şubesi, liste aktif.</summary>
    Sub TEMIZLE()
        TextBox4.Text = "" : TextBox1.Text = "" : TextBox2.Text = "" : TextBox5.Text = ""
        TbTarih3.TextBox1.Text = TTAR.TARIH : TbTarih4.TextBox1.Text = TTAR.TARIH
        TbSaat1.TextBox1.Text = "00:00:00" : TbSaat2.TextBox1.Text = "23:59:59"
        If ComboBox4.Items.Count > 0 Then ComboBox4.SelectedIndex = 0
        ComboBox5.SelectedIndex = 0
        ComboBox6.SelectedValue = KUL.ID_SUBE
        CARI.T_Kod.Text = "" : CARI.T_Kod.Tag = "" : CARI.T_Adi.Text = ""
        XGrid1.DataSource = Satir_Tablosu()
        XGrid1.GridView1.OptionsBehavior.Editable = True
    End Sub

End Class
