' Sets up a depot-to-depot stock transfer form and moves the user between a document list page and
' an entry page. The Load handler fills every lookup, combo and grid layout, then restores a
' price-list choice saved for the current user. Button3 opens a blank entry and marks KKON with
' X_YENI_KAYIT. Button8 reads that mark to decide whether to ask before leaving the entry page.
' The two date boxes share the same key helpers, and Enter moves focus forward through them.
Imports System.Data.SqlClient
Imports stk = eyaz.eyazdll4
Imports eyaz
Imports eyaz.eyazdll4
Imports MySql.Data.MySqlClient

Partial Public Class DEPO_TRANS
    Inherits System.Windows.Forms.Form

#Region "SAYFALAR"
    ''' <summary>
    ''' Order matters here: fixed item lists are filled and set to index 0 first, Lisan_Yukle runs
    ''' after all controls are populated, and the saved user parameter is applied last so it can
    ''' override ComboBox4's default prompt selection.
    ''' </summary>
    Private Sub STOK_ISLEM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The four lookups are chained through T_ENT_GIT. Each debit lookup points to the credit
        ' lookup of its own panel, and both credit lookups point to TextBox7.
        With HL_CarBorc
            .T_BASLIK.Text = Sozlukde_Bul("Borçlu", L_LISAN)
            .T_BASLIK.Tag = "CARI_Y"
            .T_ENT_GIT = HL_CarAlac
        End With

        With HL_CarAlac
            .T_BASLIK.Text = Sozlukde_Bul("Alacaklı", L_LISAN)
            .T_BASLIK.Tag = "CARI_Y"
            .T_ENT_GIT = TextBox7
        End With

        With HL_BorcDegis
            .T_BASLIK.Text = Sozlukde_Bul("Borçlu", L_LISAN)
            .T_BASLIK.Tag = "CARI_Y"
            .T_ENT_GIT = HL_AlacakDegis
        End With

        With HL_AlacakDegis
            .T_BASLIK.Text = Sozlukde_Bul("Alacaklı", L_LISAN)
            .T_BASLIK.Tag = "CARI_Y"
            .T_ENT_GIT = TextBox7
        End With

        ' Pins the form to the top-left corner of its parent or screen.
        Me.Location = New Point(0, 0)
        ' TextBox2 must copy today's date before TextBox1 is overwritten, so the range ends today
        ' and starts on day 01 of the month and year returned by TTAR, all joined with dots.
        TextBox1.Text = Date.Now.ToShortDateString()
        TextBox2.Text = TextBox1.Text
        TextBox1.Text = "01" + "." + TTAR.S_AY(TTAR.TARIH()) + "." + TTAR.S_SENE(TTAR.TARIH())

        ' Pressing Enter in the stock lookup goes straight to Button2.
        With STOK
            .T_BASLIK.Text = Sozlukde_Bul("Stok Kodu", L_LISAN)
            .T_BASLIK.Tag = "STOK_Y"
            .T_ENT_GIT = Button2
        End With

        ' Ten price names run from index 0 to 9, with the first one selected by default.
        F_FADI.Items.Clear()
        F_FADI.Items.Add(Sozlukde_Bul("Alış Fiyatı", L_LISAN))
        F_FADI.Items.Add(Sozlukde_Bul("Satış Fiyatı", L_LISAN))
        F_FADI.Items.Add(Sozlukde_Bul("Ö.Fiyat1", L_LISAN))
        F_FADI.Items.Add(Sozlukde_Bul("Ö.Fiyat2", L_LISAN))
        F_FADI.Items.Add(Sozlukde_Bul("Ö.Fiyat3", L_LISAN))
        F_FADI.Items.Add(Sozlukde_Bul("Ö.Fiyat4", L_LISAN))
        F_FADI.Items.Add(Sozlukde_Bul("Ö.Fiyat5", L_LISAN))
        F_FADI.Items.Add(Sozlukde_Bul("Ö.Fiyat6", L_LISAN))
        F_FADI.Items.Add(Sozlukde_Bul("26-İnt.Peşin Fiy.", L_LISAN))
        F_FADI.Items.Add(Sozlukde_Bul("27-İnt.Vade Fiy.", L_LISAN))
        F_FADI.SelectedIndex = 0

        ' Four operator choices; index 0, "(%)+", is the default.
        F_FKOSUL.Items.Clear()
        F_FKOSUL.Items.Add("(%)+")
        F_FKOSUL.Items.Add("(%)-")
        F_FKOSUL.Items.Add("+")
        F_FKOSUL.Items.Add("-")
        F_FKOSUL.SelectedIndex = 0

        ' Each source combo is used twice: once for the CB_IS_* pair and once for the *_SubeDegis
        ' pair. Only the last argument differs, False on the exit (C) side and True on the entry
        ' (G) side.
        CbM_Sube_Doldur(CbM_CSube, Val(KUL.KOD), True, CB_IS_CSUBE, False)
        CbM_Sube_Doldur(CbM_GSube, Val(KUL.KOD), True, CB_IS_GSUBE, True)
        CbM_Sube_Doldur(CbM_CSube, Val(KUL.KOD), True, C_SubeDegis, False)
        CbM_Sube_Doldur(CbM_GSube, Val(KUL.KOD), True, G_SubeDegis, True)

        Dim OZEL_FONT1 As New Font("Arial", 8, FontStyle.Bold)
        Dim OZEL_IZGARA As New IZGARA2

        ' Column indexes 0 to 10 are passed explicitly and bound to the field names given, for
        ' example a_tur or MIKTAR. X_Tasarim_Yukle runs only after the last column has been added.
        DGV1.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, OZEL_FONT1)
        DGV1.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, OZEL_FONT1)
        DGV1.X_Kolon_Ekle("T", 2, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, OZEL_FONT1)
        DGV1.X_Kolon_Ekle("T", 3, "İşlem No", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, OZEL_FONT1)
        DGV1.X_Kolon_Ekle("T", 4, "Belge No", "a_bno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, OZEL_FONT1)
        DGV1.X_Kolon_Ekle("T", 5, "Fiş Açıklaması", "a_ack", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, OZEL_FONT1)
        DGV1.X_Kolon_Ekle("T", 6, "Tutar", "a_tuttop", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, OZEL_FONT1)
        DGV1.X_Kolon_Ekle("T", 7, "Çıkış Deposu", "C_DEPO", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, OZEL_FONT1)
        DGV1.X_Kolon_Ekle("T", 8, "Giriş Deposu", "G_DEPO", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, OZEL_FONT1)
        DGV1.X_Kolon_Ekle("T", 9, "Miktar", "MIKTAR", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, OZEL_FONT1)
        DGV1.X_Kolon_Ekle("T", 10, "Stok Miktar", "STOKMIKTAR", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, OZEL_FONT1)
        DGV1.X_Tasarim_Yukle()

        Dim OZEL_FONT2 As New Font("Arial", 8, FontStyle.Bold)
        ' Line grid with columns 0 to 20. Column 11 uses OZEL_FONT1 and the others use OZEL_FONT2,
        ' but both fonts are built as Arial 8 bold, so they look the same.
        XDG2.X_Kolon_Ekle("T", 0, " ", "bos", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, OZEL_FONT2)
        XDG2.X_Kolon_Ekle("T", 1, "Seç", "sec", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, OZEL_FONT2)
        XDG2.X_Kolon_Ekle("T", 2, "Sıra", "sira", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, OZEL_FONT2)
        XDG2.X_Kolon_Ekle("T", 3, "Stok Id", "sid", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, OZEL_FONT2)
        XDG2.X_Kolon_Ekle("BT", 4, "Stk.Kodu", "skod", 100, 50, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, OZEL_FONT2)
        XDG2.X_Kolon_Ekle("T", 5, "Stk.Adi", "sadi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, OZEL_FONT2)
        XDG2.X_Kolon_Ekle("HM", 6, "İ.Miktar", "sbrmmik", 60, 12, "0", "", 4, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, OZEL_FONT2)
        XDG2.X_Kolon_Ekle("T", 7, "İ.Birim", "sabirim", 60, 12, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, OZEL_FONT2)
        XDG2.X_Kolon_Ekle("T", 8, "Açıklama", "sack", 100, 50, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, OZEL_FONT2)
        XDG2.X_Kolon_Ekle("HM", 9, "İ.Fiyat", "sbrmfiy", 80, 12, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, OZEL_FONT2)
        XDG2.X_Kolon_Ekle("HM", 10, "İsk%", "sisko", 60, 12, "0", "", 4, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, OZEL_FONT2)
        XDG2.X_Kolon_Ekle("T", 11, "S", "S", 40, 40, "", "", 0, True, True, Color.Red, Color.White, DataGridViewColumnSortMode.NotSortable, OZEL_FONT1)
        XDG2.X_Kolon_Ekle("T", 12, "Tutar", "stut", 100, 12, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, OZEL_FONT2)
        XDG2.X_Kolon_Ekle("T", 13, "İsk Tut", "sist", 100, 12, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, OZEL_FONT2)
        XDG2.X_Kolon_Ekle("T", 14, "Giriş Deposunda Miktar", "sdgmik", 60, 12, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, OZEL_FONT2)
        XDG2.X_Kolon_Ekle("T", 15, "Çıkış Deposunda Miktar", "sdcmik", 60, 12, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, OZEL_FONT2)
        XDG2.X_Kolon_Ekle("T", 16, "Çarpan", "sbrmcarp", 60, 12, "0", "", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, OZEL_FONT2)
        XDG2.X_Kolon_Ekle("T", 17, "Miktar", "smik", 60, 12, "0", "", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, OZEL_FONT2)
        XDG2.X_Kolon_Ekle("T", 18, "Fiyat", "sfiy", 80, 12, "0", "##,###.#0", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, OZEL_FONT2)
        XDG2.X_Kolon_Ekle("T", 19, "Seri Lot", "a_selo", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, OZEL_FONT2)
        XDG2.X_Kolon_Ekle("T", 20, "Ref Tur", "a_reftur", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, OZEL_FONT2)
        XDG2.X_Tasarim_Yukle()

        ' These are DevExpress GridView settings: no group panel, a fixed row height, light green
        ' selected rows, and multi-select in cell mode, so the user picks individual cells instead
        ' of whole rows.
        XDG2.GridView1.OptionsView.ShowGroupPanel = False
        XDG2.GridView1.RowHeight = 25
        XDG2.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        XDG2.GridView1.OptionsSelection.MultiSelect = True
        XDG2.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        XDG2.Renk_Tayfi = True
        XDG2.MenuItem28.Enabled = False
        XDG2.Filtre_Kapat()

        ' Both type combos and all four depot combos, the main pair and the *_DepoDegis pair, are
        ' filled by the same two helpers.
        tur_doldur(ComboBox1)
        tur_doldur(ComboBox2)
        depo_doldur(GDEPO)
        depo_doldur(CDEPO)
        depo_doldur(G_DepoDegis)
        depo_doldur(C_DepoDegis)

        ' Index 0 holds the "Fiyat Seçiniz" prompt, so XL_Fiyat00 to XL_Fiyat32 land at indexes 1
        ' to 33. Price n is therefore at index n+1; for example, XL_Fiyat02 is at index 3.
        ComboBox4.Items.Add(Sozlukde_Bul("Fiyat Seçiniz", L_LISAN))
        ComboBox4.Items.Add(XL_Fiyat00)
        ComboBox4.Items.Add(XL_Fiyat01)
        ComboBox4.Items.Add(XL_Fiyat02)
        ComboBox4.Items.Add(XL_Fiyat03)
        ComboBox4.Items.Add(XL_Fiyat04)
        ComboBox4.Items.Add(XL_Fiyat05)
        ComboBox4.Items.Add(XL_Fiyat06)
        ComboBox4.Items.Add(XL_Fiyat07)
        ComboBox4.Items.Add(XL_Fiyat08)
        ComboBox4.Items.Add(XL_Fiyat09)
        ComboBox4.Items.Add(XL_Fiyat10)
        ComboBox4.Items.Add(XL_Fiyat11)
        ComboBox4.Items.Add(XL_Fiyat12)
        ComboBox4.Items.Add(XL_Fiyat13)
        ComboBox4.Items.Add(XL_Fiyat14)
        ComboBox4.Items.Add(XL_Fiyat15)
        ComboBox4.Items.Add(XL_Fiyat16)
        ComboBox4.Items.Add(XL_Fiyat17)
        ComboBox4.Items.Add(XL_Fiyat18)
        ComboBox4.Items.Add(XL_Fiyat19)
        ComboBox4.Items.Add(XL_Fiyat20)
        ComboBox4.Items.Add(XL_Fiyat21)
        ComboBox4.Items.Add(XL_Fiyat22)
        ComboBox4.Items.Add(XL_Fiyat23)
        ComboBox4.Items.Add(XL_Fiyat24)
        ComboBox4.Items.Add(XL_Fiyat25)
        ComboBox4.Items.Add(XL_Fiyat26)
        ComboBox4.Items.Add(XL_Fiyat27)
        ComboBox4.Items.Add(XL_Fiyat28)
        ComboBox4.Items.Add(XL_Fiyat29)
        ComboBox4.Items.Add(XL_Fiyat30)
        ComboBox4.Items.Add(XL_Fiyat31)
        ComboBox4.Items.Add(XL_Fiyat32)
        ComboBox4.SelectedIndex = 0

        ' Six choices; index 0 is selected by default.
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add(Sozlukde_Bul("İrsaliye", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("Transfer Fişi", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("Gruplu Transfer Fişi", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("Özel Transfer Fişi", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("Barkod", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("Kare Barkod", L_LISAN))
        ComboBox3.SelectedIndex = 0

        Lisan_Yukle("T-SET", Me)


        ' Looks up the "DepoTranFiyatSira" parameter for the current user. When it is found,
        ' a_6ideger becomes ComboBox4's index; a stored 3, for example, selects XL_Fiyat02. Any
        ' exception, such as a value outside 0 to 33, is swallowed, and the prompt stays selected.
        Dim KP As New Kul_Param
        If KP.Bul(Val(KUL.KOD), "DepoTranFiyatSira") = True Then
            Try
                ComboBox4.SelectedIndex = KP.Veri.a_6ideger
            Catch ex As Exception

            End Try
        End If


    End Sub

#Region "Tarih R"
    ''' <summary>
    ''' Navigation and validation keys are handled by the shared date helper.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        KeyDown_DATE(TextBox1, e)
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter moves focus to TextBox2 and is marked handled, but KeyPress_DATE is still called
        ' afterwards with Handled already set.
        If e.KeyChar = Chr(13) Then
            TextBox2.Focus()
            e.Handled = True
        End If

        KeyPress_DATE(TextBox1, e)
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        KeyDown_DATE(TextBox2, e)
    End Sub
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Enter moves focus from the end date to TextBox4; the date helper is still called
        ' afterwards, as in TextBox1.
        If e.KeyChar = Chr(13) Then
            TextBox4.Focus()
            e.Handled = True
        End If

        KeyPress_DATE(TextBox2, e)
    End Sub
#End Region

#End Region

#Region "BENMaKodlari"
    ''' <summary>
    ''' KKON's text is the shared flag for a new, unsaved document, and Button8 compares against it
    ''' before leaving. TabPages(1) is the entry page, where GroupBox1 is shown and GroupBox2
    ''' hidden.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        ' Yenile is called before the controls are re-enabled, and its argument names the calling
        ' button.
        Yenile("Button3")
        ComboBox2.Enabled = True
        TextBox7.Enabled = True
        Button10.Enabled = True


        ComboBox2.Focus()
        ' stok_fisi is called with zeros and the "skod" column, and FIS_TOPLAM then recomputes the
        ' document totals.
        stok_fisi(0, 0, 0, "skod")
        FIS_TOPLAM()
        ' PerformClick raises Click only on an enabled, visible button, so Button10 has to be
        ' enabled above first. Its handler runs before focus finally lands on TextBox8.
        Button10.PerformClick()
        TextBox8.Focus()
    End Sub

    ''' <summary>
    ''' Leaves the entry page. A True result from Seri_Lot_Transfer_Hata aborts the exit without
    ''' asking anything.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If Seri_Lot_Transfer_Hata() = True Then Exit Sub
        ' This check only applies while KKON still shows the new-record text set by Button3.
        ' Answering XL_Hayir returns focus to TextBox7 and keeps the page open.
        If KKON.Text = X_YENI_KAYIT Then
            If SORU("Dikkat", "Yeni belgeyi kaydetmeden çıkmak istiyormusunuz ? ", "HE") = XL_Hayir Then TextBox7.Focus() : Exit Sub
        End If
        ' Runs on every path that passes the checks above, before the list page (TabPages(0)) and
        ' GroupBox2 are shown again.
        KulGuncelle()
        TabControl1.SelectedTab = TabControl1.TabPages(0)

        GroupBox1.Visible = False
        GroupBox2.Visible = True
        DGV1.Focus()
    End Sub

#End Region

End Class
