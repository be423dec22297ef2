' Approves or un-approves a saved production slip, and prepares the form when it opens. Button9
' reads the slip's stored a_onay flag rather than the button text. When the slip is approved, the
' click deletes its two stock slips and zeroes their ids. Otherwise it creates them through
' STOK_ISLE and stores the ids it gets back. Load fills the lists and grid columns before
' Yenile("Load") starts a new slip.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class URETIM_ISLEM

    ''' <summary>
    ''' Onayla / Onay İptal of a saved production slip. Approving books the run as its two stock slips (STOK_ISLE:
    ''' materials out on type 52, product in on type 51) and keeps their ids in a_kasa_id / a_banka_id, as
    ''' URETIM_ISLEM_KARKAS does; cancelling removes those slips again (URETIM_ISLEM_KARKAS.STOK_SIL).
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button9.Click
        ' The approval flag and the stock slip ids live on the saved uretimgc row, so a slip with
        ' no id has nothing to toggle.
        If KKON.Text = X_YENI_KAYIT OrElse Val(K_ID.Text) = 0 Then SORU("Uyarı", "Önce üretim fişini kaydediniz.", "T") : Exit Sub
        Dim TUR As Long = Val(Trim(ComboBox4.SelectedValue & ""))
        ' The row must match both the id and the type now shown in ComboBox4.
        Dim T As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_onay, a_kasa_id, a_banka_id FROM " & KUL.tper & "uretimgc WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", Val(K_ID.Text))
        ' If ComboBox4 shows a type other than the one the slip was saved under, no row matches
        ' and the click does nothing.
        If T.Rows.Count = 0 Then Exit Sub
        ' Cancelling removes the stock slips before the ids are zeroed, because clearing them
        ' first would leave nothing for STOK_SIL to find.
        If NULN(T, 0, "a_onay") = 1 Then
            Dim K As New URETIM_ISLEM_KARKAS
            ' a_kasa_id holds the type-51 product slip and a_banka_id the type-52 material slip,
            ' matching the write in the approve branch.
            K.STOK_SIL(NULN(T, 0, "a_kasa_id"), NULN(T, 0, "a_banka_id"))
            K.Dispose()
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "uretimgc SET a_onay = 0, a_kasa_id = 0, a_banka_id = 0 WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", Val(K_ID.Text))
            Button9.Text = XL_ONAYLA
            ' SimpleButton3 is enabled only while the slip is unapproved.
            SimpleButton3.Enabled = True
        Else
            ' Both depots are required because STOK_ISLE is given the entry and the consumption
            ' depot.
            If Val(G_depo.SelectedValue) = 0 OrElse Val(C_depo.SelectedValue) = 0 Then MKUTU("Depo seçimi yapılmadan işleme devam edilemez.") : Exit Sub
            ' Whatever these hold after STOK_ISLE returns is stored as the slip ids: the value
            ' from G goes to a_kasa_id and the value from C to a_banka_id.
            Dim UG_51 As Long = 0, UC_52 As Long = 0
            STOK_ISLE(UG_51, UC_52, Val(G_depo.SelectedValue), Val(C_depo.SelectedValue), TextBox8.Text, TextBox9.Text)
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "uretimgc SET a_onay = 1, a_kasa_id = @G, a_banka_id = @C WHERE a_tur = @TUR AND a_id = @ID", "@G", UG_51, "@C", UC_52, "@TUR", TUR, "@ID", Val(K_ID.Text))
            Button9.Text = XL_ONAYIPTAL
            SimpleButton3.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Fills what the slip reads (types of maxid URETGC in ComboBox3/ComboBox4, the depots, the personnel, the filter
    ''' dates, the grids' columns) and starts a new slip, as URETIM_ISLEM_KARKAS does for its twin.
    ''' </summary>
    Private Sub URETIM_ISLEM_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The list's date filter is read back under this form's name.
        TextBox1.Text = TARIH_FILTE_OKU(1, Me.Name)
        TextBox2.Text = TARIH_FILTE_OKU(2, Me.Name)
        ' One query of the URETGC types feeds both combos. ComboBox4 gets Turler.Copy, so each
        ' list is bound to its own table.
        Dim Turler As DataTable = SQL_TABLO("SELECT a_gc, a_id, a_kod, a_adi FROM " & KUL.tper & "maxid WHERE a_tur = N'URETGC' ORDER BY a_adi", "T")
        LCD_doldur(Turler, "a_id", "a_adi", ComboBox3)
        LCD_doldur(Turler.Copy, "a_id", "a_adi", ComboBox4)
        ' DisplayMember and ValueMember are set before DataSource so the binding uses them at
        ' once.
        G_depo.DisplayMember = "a_adi" : G_depo.ValueMember = "a_id"
        C_depo.DisplayMember = "a_adi" : C_depo.ValueMember = "a_id"
        ' Each depot combo runs its own query, so each has its own table and its own selection.
        G_depo.DataSource = SQL_TABLO("SELECT a_id, a_adi FROM " & KUL.tfrm & "ambar ORDER BY a_adi", "T")
        C_depo.DataSource = SQL_TABLO("SELECT a_id, a_adi FROM " & KUL.tfrm & "ambar ORDER BY a_adi", "T")
        ' Only personnel whose a_statu equals the dictionary's word for "Aktif" in the current
        ' language are listed.
        Dim Per As DataTable = SQL_TABLO("SELECT a_id, a_adi FROM " & KUL.tfrm & "personel WHERE a_statu = N'" & Sozlukde_Bul("Aktif", L_LISAN) & "'", "T")
        ' A blank row with id 0 is added and selected, so a slip may carry no personnel.
        Per.Rows.Add(0, "")
        CB_Personel.ValueMember = "a_id" : CB_Personel.DisplayMember = "a_adi"
        CB_Personel.DataSource = Per
        CB_Personel.SelectedValue = 0
        Dim Fonk As New Font("Arial", 8, FontStyle.Bold)
        ' These columns match the fields of the Bul query in Button2_Click.
        DGV1.X_Kolon_Ekle("T", 0, "İşlem Id", "a_id", 0, 10, , , , True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fonk)
        DGV1.X_Kolon_Ekle("T", 1, "Tarih", "a_tarih", 100, 20, , "dd.MM.yyyy", , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fonk)
        DGV1.X_Kolon_Ekle("T", 2, "İşlem Nosu", "a_islemno", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fonk)
        DGV1.X_Kolon_Ekle("T", 3, "Belge Nosu", "a_belgeno", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fonk)
        DGV1.X_Kolon_Ekle("T", 4, "Ağaç Kodu", "a_kod", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fonk)
        DGV1.X_Kolon_Ekle("T", 5, "Ağaç Adı", "a_sipadi", 150, 200, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fonk)
        DGV1.X_Kolon_Ekle("T", 6, "Açıklaması", "a_ack", 120, 200, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fonk)
        DGV1.X_Kolon_Ekle("T", 7, "Adet", "a_mebla", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fonk)
        DGV1.X_Kolon_Ekle("T", 8, "Evrak Türü", "a_tur", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fonk)
        ' XGrid1 is the material list: tree quantity, need, general stock, depot stock and depot
        ' shortage.
        XGrid1.X_Kolon_Ekle("T", 0, "Stok Adı", "a_adi", 200, 10, , , , True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fonk)
        XGrid1.X_Kolon_Ekle("HM", 1, "Ağaç Miktarı", "agacmik", 100, 10, , "##,##0.#0####", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fonk)
        XGrid1.X_Kolon_Ekle("HM", 2, "İhtiyaç", "ihtiyacmik", 100, 10, , "##,##0.#0####", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fonk)
        XGrid1.X_Kolon_Ekle("HM", 3, "Genel Stok", "genelmik", 100, 10, , "##,##0.#0####", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fonk)
        XGrid1.X_Kolon_Ekle("HM", 4, "Depo Stok", "depomik", 100, 10, , "##,##0.#0####", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fonk)
        XGrid1.X_Kolon_Ekle("HM", 5, "Depo Eksik", "depoeksik", 100, 10, , "##,##0.#0####", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fonk)
        ' Yenile runs only after the combos and grids exist, because it starts the empty new slip
        ' on them.
        Yenile("Load")
        ' Translation runs last so it reaches every caption set above.
        Lisan_Yukle("T-SET", Me)
    End Sub

End Class
