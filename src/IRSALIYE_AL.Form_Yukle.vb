' This code sets up and runs a form with a document list grid (DGV1) and a line grid (DGV2). On
' load it defines both grids' columns, fills the filter and option combo boxes, reads saved date
' filters and applies user permissions. Button3 switches from the list view (GroupBox2) to the
' edit view (GroupBox1) in new-record mode. Button8 switches back: it may ask for confirmation,
' deletes this user's tbl_fatklm rows for the current document, reloads the list and reselects the
' row that was selected before. The two handlers share state only through controls: KKON.Text
' marks new-record mode, FTUR.Tag holds the document type and K_ID.Text holds the document id.
Imports eyaz.eyazdll4

Partial Public Class IRSALIYE_AL
    Inherits Form


    ''' <summary>
    ''' The form is pinned to the top-left corner, and BASAMAK is set before Grid1_Yukle runs. The
    ''' column layout is built after that, then the combo boxes are filled, and permissions are
    ''' applied last.
    ''' </summary>
    Private Sub STOK_ISLEM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = New Point(0, 0)
        ' An empty parameter "059" falls back to 14. Any other value goes through Val, so a
        ' non-numeric setting such as "abc" gives 0 and "12x" gives 12.
        If Parametre(-1, "059") = "" Then BASAMAK = 14 Else BASAMAK = Val(Parametre(-1, "059"))
        Grid1_Yukle()
        Dim Ft As Font = New Font("Arial", 8, FontStyle.Bold)
        ' The columns are keyed by field name, and their indexes run 0 to 18. The type and id
        ' columns (a_tur, a_id) get width 0, yet they stay in the layout.
        DGV1.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 0, 10, "", "", HorzAlignment.Default, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, Ft)
        DGV1.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "", "", HorzAlignment.Default, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, Ft)
        DGV1.X_Kolon_Ekle("T", 2, "İşlem No", "a_kod", 100, 20, "", "", HorzAlignment.Default, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, Ft)
        DGV1.X_Kolon_Ekle("T", 3, "Belge No", "a_bno", 100, 20, "", "", HorzAlignment.Default, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, Ft)
        DGV1.X_Kolon_Ekle("T", 4, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", HorzAlignment.Default, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, Ft)
        DGV1.X_Kolon_Ekle("T", 5, "Ch.Kodu", "c_kod", 100, 20, "", "", HorzAlignment.Default, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, Ft)
        DGV1.X_Kolon_Ekle("T", 6, "Ch.Adı", "c_adi", 150, 200, "", "", HorzAlignment.Default, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, Ft)
        DGV1.X_Kolon_Ekle("T", 7, "Açıklama", "a_ack", 100, 20, "", "", HorzAlignment.Default, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, Ft)
        DGV1.X_Kolon_Ekle("T", 8, "Tutar", "a_tuttop", 100, 20, "0", "##,##0.#0######", HorzAlignment.Far, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, Ft)
        DGV1.X_Kolon_Ekle("CH", 9, "Onay", "a_kesin", 60, 20, "", "", HorzAlignment.Center, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, Ft)
        DGV1.X_Kolon_Ekle("CH", 10, "Onay", "a_onay", 60, 20, "", "", HorzAlignment.Default, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, Ft)
        DGV1.X_Kolon_Ekle("T", 11, "Şube Adı", "a_subeadi", 150, 200, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, Ft)
        DGV1.X_Kolon_Ekle("T", 12, "Faturalanmayan Satır", "FSIZ", 100, 20, "", "", eyaz.eyazdll4.HorzAlignment.Far, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft)
        DGV1.X_Kolon_Ekle("T", 13, "Faturalanan Satır", "FLI", 100, 20, "", "", eyaz.eyazdll4.HorzAlignment.Far, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft)
        DGV1.X_Kolon_Ekle("T", 14, "İrsaliye Ch.Adı", "a_fcari", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft)
        DGV1.X_Kolon_Ekle("T", 15, "İrsaliye Ch.Adres1", "a_fadres1", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft)
        DGV1.X_Kolon_Ekle("T", 16, "İrsaliye Ch.Adres2", "a_fadres2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft)
        DGV1.X_Kolon_Ekle("T", 17, "İrsaliye Ch.VD", "a_fvda", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft)
        DGV1.X_Kolon_Ekle("T", 18, "İrsaliye Ch.VNo", "a_fvno", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft)
        ' a_onay is not bound to data. It is true only when a_kesin equals 1, so a row with
        ' a_kesin = 2 or 0 shows unchecked. The column must already exist here, because
        ' Columns.Item looks it up by field name.
        DGV1.GridView1.Columns.Item("a_onay").UnboundExpression = "Iif([a_kesin]==1, True , False)"
        ' This runs only after all nineteen columns and the unbound expression are in place.
        DGV1.X_Tasarim_Yukle()

        Dim Ft2 As Font = New Font("Arial", 8, FontStyle.Bold)
        ' DGV2 is built through a separate IZGARA2 helper that takes the grid as an argument. Its
        ' first four columns (type, id, sequence, sequence number) have width 0.
        Dim IZ_DGV2 As New IZGARA2
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 0, "Türü", "a_tur", 0, 10, "", "", HorzAlignment.Default, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 1, "Id", "a_id", 0, 10, "", "", HorzAlignment.Default, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 2, "Sıra", "a_sira", 0, 10, "", "", HorzAlignment.Default, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 3, "Sıra No", "a_sirano", 0, 10, "", "", HorzAlignment.Default, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 4, "Tarih", "tarih", 100, 20, "", "dd.MM.yyyy", HorzAlignment.Default, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 5, "Stok Kodu", "skod", 100, 20, "", "", HorzAlignment.Default, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 6, "Stok Adı", "sadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 7, "Miktar", "miktar", 100, 20, "0", "", eyaz.eyazdll4.HorzAlignment.Far, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 8, "Kapanan", "kapanan", 100, 20, "0", "", eyaz.eyazdll4.HorzAlignment.Far, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 9, "Kalan", "kalan", 100, 20, "0", "", eyaz.eyazdll4.HorzAlignment.Far, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 10, "Cari Kodu", "ckod", 100, 20, "", "", HorzAlignment.Default, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 11, "Cari Adı", "cadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 12, "Yazar", "yazar", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 13, "Yayın Evi", "yayinevi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 14, "Telefon", "a_tel", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 15, "Açıklama", "a_ack", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 16, "Fiyat", "a_brmfiy", 100, 20, "0", "", eyaz.eyazdll4.HorzAlignment.Far, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 17, "Kdv%", "a_kdv", 100, 20, "0", "", eyaz.eyazdll4.HorzAlignment.Far, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 18, "İsk%", "a_isk", 100, 20, "0", "", eyaz.eyazdll4.HorzAlignment.Far, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 19, "Belge No", "a_bno", 100, 20, "", "", HorzAlignment.Default, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 20, "İsk1%", "a_isk1", 100, 20, "0", "", eyaz.eyazdll4.HorzAlignment.Far, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 21, "İsk2%", "a_isk2", 100, 20, "0", "", eyaz.eyazdll4.HorzAlignment.Far, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 22, "İsk3%", "a_isk3", 100, 20, "0", "", eyaz.eyazdll4.HorzAlignment.Far, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 23, "İsk4%", "a_isk4", 100, 20, "0", "", eyaz.eyazdll4.HorzAlignment.Far, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 24, "İsk5%", "a_isk5", 100, 20, "0", "", eyaz.eyazdll4.HorzAlignment.Far, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 25, "Depo Adı", "a_ambar_adi", 100, 20, "", "", HorzAlignment.Default, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 26, "Depo ID", "a_ambar_id", 100, 20, "0", "", eyaz.eyazdll4.HorzAlignment.Far, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 27, "Rez Depo ID", "a_cambar_id", 100, 20, "0", "", eyaz.eyazdll4.HorzAlignment.Far, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 28, "Doviz Tur", "a_did", 100, 20, "0", "", eyaz.eyazdll4.HorzAlignment.Far, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 29, "Doviz Kur", "a_dkur", 100, 20, "0", "", eyaz.eyazdll4.HorzAlignment.Far, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 30, "Tutar", "a_tutar", 100, 20, "0", "", eyaz.eyazdll4.HorzAlignment.Far, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "CH", 31, "Kur Güncelle", "KURGUNCEL", 50, 50, "", "", HorzAlignment.Default, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 32, "İ.Birimi", "a_sbrm", 100, 20, "", "", HorzAlignment.Default, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 33, "İ.B. Çarpanı", "a_sbrmcrp", 100, 20, "", "", HorzAlignment.Default, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft2)
        IZ_DGV2.Kolon_Ekle(DGV2, "T", 34, "İ.B. Fiyatı", "a_sbrmfiy", 100, 20, "", "", HorzAlignment.Default, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Ft2)
        ' KOLON_OKU is called with the key "DGV2" once all 35 columns (indexes 0 to 34) exist.
        KOLON_OKU("DGV2", DGV2, Me)
        ' The two date filters are read by position (1 and 2) under this form's name. A_FTARIH,
        ' opened with F3, receives the same form name.
        TextBox1.Text = TARIH_FILTE_OKU(1, Me.Name)
        TextBox2.Text = TARIH_FILTE_OKU(2, Me.Name)

        ' Index 0 (all) is the default. The other two entries are the approved-only and
        ' unapproved-only filters.
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add(XL_Tumu)
        ComboBox3.Items.Add(XL_ONAYLI)
        ComboBox3.Items.Add(XL_ONAYSIZ)
        ComboBox3.SelectedIndex = 0

        ' These print and output options are looked up in the dictionary for L_LISAN. Button3 may
        ' later replace the default index 0 with a text stored per user.
        ComboBox4.Items.Clear()
        ComboBox4.Items.Add(Sozlukde_Bul("Yazıcı", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Ekran", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Grafik", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Kullanıcı Tanımlı", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Kare Barkod", L_LISAN))
        ComboBox4.SelectedIndex = 0

        ComboBox5.Items.Clear()
        ComboBox5.Items.Add(Sozlukde_Bul("Stok bazında", L_LISAN))
        ComboBox5.Items.Add(Sozlukde_Bul("Cari bazında", L_LISAN))
        ComboBox5.Items.Add(Sozlukde_Bul("Stok + Cari bazında", L_LISAN))
        ComboBox5.SelectedIndex = 0

        ' These fill the document-type combo (ComboBox2, which Button3 checks for at least one
        ' item), the currency combo and the depots.
        tur_doldur(ComboBox2)
        dov_doldur(ComboBox6)
        depo_doldur()
        ' The branch list is filled for the current user's code, converted with Val, and also
        ' receives CB_IS_SUBE, which Button3 later sets to the user's branch.
        CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)

        Lisan_Yukle("T-SET", Me)
        Menuleri_Cevir(ContextMenu1)
        Menuleri_Cevir(ContextMenu3)

        ' ComboBox7 is filled after Lisan_Yukle and the menu translation, using its own dictionary
        ' lookups for the invoiced and not-invoiced entries.
        ComboBox7.Items.Clear()
        ComboBox7.Items.Add(XL_Tumu)
        ComboBox7.Items.Add(Sozlukde_Bul("Faturası Kesilenler", L_LISAN))
        ComboBox7.Items.Add(Sozlukde_Bul("Faturası Kesilmeyenler", L_LISAN))

        ComboBox7.SelectedIndex = 0
        ' Permissions are applied after every control is filled. Button3 calls this again after it
        ' enables its edit controls.
        Call KULLANICI_DE_YETKI()

    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        ' F3 opens the date dialog modally, tied to this form's name. KeyDown_DATE still runs
        ' afterwards for every key, F3 included.
        If e.KeyCode = Keys.F3 Then
            Dim Frm As New A_FTARIH
            Frm.Form_Adi = Me.Name
            Frm.ShowDialog()
        End If
        eyaz.eyazdll4.KeyDown_DATE(TextBox1, e)
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter moves focus to the second date box and is marked handled. KeyPress_DATE is still
        ' called with that handled event.
        If e.KeyChar = ControlChars.Cr Then
            TextBox2.Focus()
            e.Handled = True
        End If
        eyaz.eyazdll4.KeyPress_DATE(TextBox1, e)
    End Sub
    Private Sub TextBox2_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.F3 Then
            Dim Frm As New A_FTARIH
            Frm.Form_Adi = Me.Name
            Frm.ShowDialog()
        End If
        eyaz.eyazdll4.KeyDown_DATE(TextBox2, e)
    End Sub
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Enter in the second date box moves on to TextBox14, so Enter walks through the date
        ' range and then onward.
        If e.KeyChar = ControlChars.Cr Then
            TextBox14.Focus()
            e.Handled = True
        End If
        eyaz.eyazdll4.KeyPress_DATE(TextBox2, e)
    End Sub


    Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' With no document types loaded, the warning is shown and the handler exits before any
        ' control state changes.
        If ComboBox2.Items.Count <= 0 Then SORU("Uyarı", "Belge türleri bulunamıyor", "T") : Exit Sub
        ' Button8 compares KKON.Text against X_YENI_KAYIT to tell a new document from an existing
        ' one.
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        GroupBox1.Visible = True
        GroupBox2.Visible = False

        ' The type is copied from ComboBox2 after yeni_belge. FTUR.Tag keeps the trimmed
        ' SelectedValue, and Button8 later reads it with Val.
        yeni_belge("Button3")
        FTUR.Text = ComboBox2.Text
        FTUR.Tag = Trim(ComboBox2.SelectedValue.ToString)
        BFis_Kaydet.Text = XL_ONAYLA
        Button7.Enabled = True
        TextBox20.Enabled = True
        TextBox19.Enabled = True
        Button14.Enabled = True
        TextBox12.Enabled = True
        Button12.Enabled = True
        TextBox7.ReadOnly = False
        Button10.Enabled = True
        BFis_Kaydet.Enabled = True

        ' Edit controls are enabled above and the second tab is shown. The branch selector is then
        ' unlocked and defaults to the user's own branch.
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        CB_IS_SUBE.Enabled = True
        CB_IS_SUBE.SelectedValue = KUL.ID_SUBE
        stok_fisi(-1, -1)
        Dim KP As New Kul_Param
        ' If the user has a stored "ALIRS_Yazdir" parameter, its a_4sdeger text is put into
        ' ComboBox4. Any exception is swallowed, so the Load default (index 0) stays.
        If KP.Bul(Val(KUL.KOD), "ALIRS_Yazdir") Then
            Try
                ComboBox4.Text = KP.Veri.a_4sdeger
            Catch ex As Exception

            End Try
        End If

        ' Permissions are reapplied here because the lines above have just enabled edit controls.
        ' Focus then goes to TextBox7, Button10's handler runs twice, and focus ends on TextBox8.
        Call KULLANICI_DE_YETKI()
        TextBox7.Focus()
        Button10.PerformClick()
        Button10.PerformClick()
        TextBox8.Focus()

    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Dim XSORGU As String = ""
        ' For an existing document whose Button7 is still enabled, the prompt appears only when
        ' parameter "088" evaluates to 0 (an empty value also gives 0). Answering no puts focus on
        ' TextBox9 and leaves the edit view open.
        If KKON.Text <> X_YENI_KAYIT And Button7.Enabled = True Then
            If Val(eyaz.eyazdll4.Parametre(-1, "088")) = 0 Then If eyaz.eyazdll4.SORU("Dikkat", "Belgeyi onaylamadınız. Çıkmak istiyormusunuz?", "HE") = eyaz.eyazdll4.XL_Hayir Then TextBox9.Focus() : Exit Sub
        End If
        ' In new-record mode the prompt appears only once K_ID holds a non-zero id. A new document
        ' with no id exits without asking.
        If KKON.Text = X_YENI_KAYIT And Val(K_ID.Text) <> 0 Then
            If eyaz.eyazdll4.SORU("Dikkat", "Yeni belgeyi kaydetmeden çıkmak istiyormusunuz?", "HE") = eyaz.eyazdll4.XL_Hayir Then TextBox9.Focus() : Exit Sub
        End If
        ' Belge_Ac receives the type and id read back from the controls, and runs only after both
        ' confirmation checks have passed.
        Belge_Ac("IRSALIYE", Val(FTUR.Tag), Val(K_ID.Text), 0)
        TabControl1.SelectedTab = TabControl1.TabPages(0)
        GroupBox1.Visible = False
        GroupBox2.Visible = True
        XSORGU = ""
        ' The delete is limited to this document type, this id and the current user, so other
        ' users' rows for the same document stay. Each value goes through Val, so an empty
        ' K_ID.Text deletes this user's rows with a_id 0.
        XSORGU = "DELETE FROM tbl_fatklm"
        XSORGU = XSORGU & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_user = " & Val(KUL.KOD) & ")"
        SQL_KOS(XSORGU, False)

        ' The selected list row is remembered before the reload and falls back to 0 if reading it
        ' throws.
        Dim i As Integer = 0
        Try
            i = DGV1.X_Secili_Satir
        Catch ex As Exception
            i = 0
        End Try
        ' Button2's handler is invoked directly with the same sender and event arguments to
        ' refresh the list.
        Button2_Click(sender, e)
        ' The earlier row index is reselected after the reload. If this fails, for example because
        ' the list is now shorter, the exception is ignored and the grid keeps whatever selection
        ' it has.
        Try
            DGV1.GridView1.ClearSelection()
            DGV1.X_Secili_Satir = i
            DGV1.Focus()
            DGV1.GridView1.SelectRow(i)
        Catch ex As Exception

        End Try

        ' The totals are recomputed after the reload and the reselection, and focus returns to the
        ' list grid.
        toplam_bul()
        DGV1.Focus()

    End Sub


End Class
