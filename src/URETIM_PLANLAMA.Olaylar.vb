' Runs the production plan form. The list page (XGrid1) is filtered by dates, recipe, depots and
' state. The plan page on tab 1 opens empty from B_EKLE, or filled from the list through
' Duzelt_Incele. KKON.Tag carries the open plan's id for completion and detail printing, while
' list-wide actions read the selected list row instead. Cari, recipe and depot boxes share one
' pattern: a list dialog opens on the button or F3, the code is resolved when the box loses focus,
' and the resolved id is kept in Metin.Tag.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class URETIM_PLANLAMA

    Private Sub URETIM_PLANLAMA_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim FF As New Font("Arial", 8, FontStyle.Bold)
        ' K is a flat table with four entries per list column: field, caption, width and visible
        ' flag. For example, "TAR" at index 12 becomes column 3.
        Dim K() As Object = {"a_id", "Id", 0, False, "KOD", "Plan Kodu", 100, True, "ADI", "Açıklama", 200, True, "TAR", "Tarih", 90, True,
            "CARKOD", "Cari Kodu", 90, True, "CARADI", "Cari Adı", 150, True, "AGKOD", "Reçete", 100, True, "AGADI", "Reçete Adı", 150, True,
            "MIKTAR", "Planlanan", 80, True, "GERCEK", "Gerçekleşen", 80, True, "KALAN", "Kalan", 80, True}
        For I As Integer = 0 To K.Length - 1 Step 4
            ' Only TAR gets the date column type and the dd.MM.yyyy format; every other column is
            ' plain text.
            XGrid1.X_Kolon_Ekle(If(CStr(K(I)) = "TAR", "TAR", "T"), I \ 4, CStr(K(I + 1)), CStr(K(I)), CInt(K(I + 2)), 50, "", If(CStr(K(I)) = "TAR", "dd.MM.yyyy", ""),
                                0, True, CBool(K(I + 3)), Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FF)
        Next
        ' The saved layout is applied after the columns exist.
        XGrid1.X_Tasarim_Yukle()
        depo_doldur()
        ' The order matters: B_BUL treats index 1 as pending and index 2 as completed, so
        ' reordering the items changes the filter.
        CB_UDURUM.Items.Clear()
        CB_UDURUM.Items.AddRange({XL_Tumu, Sozlukde_Bul("Bekleyen", L_LISAN), Sozlukde_Bul("Tamamlanan", L_LISAN)})
        CB_UDURUM.SelectedIndex = 0
        ' The default range is the current calendar year, for example "01.01." & year through
        ' "31.12." & year.
        TbTarih1.TextBox1.Text = "01.01." & Now.Year
        TbTarih2.TextBox1.Text = "31.12." & Now.Year
        ' No plan has id -1, so the lines grid gets its columns and an empty row set.
        DETAY_YUKLE(-1)
        Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>Bul: TbTarih1 - TbTarih2 arasındaki planlar (reçete TM_RECETE, giriş / sarfiyat deposu TM_GDEPO / TM_CDEPO, durum CB_UDURUM: bekleyen / tamamlanan süzer).</summary>
    Private Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        Dim PRM As New List(Of Object) From {"@T1", CDate(TbTarih1.TextBox1.Text), "@T2", CDate(TbTarih2.TextBox1.Text)}
        ' The LEFT OUTER JOINs keep plans that have no cari or no recipe; those show empty codes.
        Dim SQL As String = "SELECT P.a_id, P.a_kod AS KOD, P.a_adi AS ADI, P.a_tarih AS TAR, C.a_kod AS CARKOD, C.a_adi AS CARADI, A.a_kod AS AGKOD, A.a_ack AS AGADI," &
            " P.a_miktar AS MIKTAR, P.a_gerceklesen AS GERCEK, P.a_kalan AS KALAN FROM " & KUL.tfrm & "urtplmas AS P LEFT OUTER JOIN " & KUL.tfrm & "cari AS C ON P.a_cid = C.a_id" &
            " LEFT OUTER JOIN " & KUL.tper & "uagacmas AS A ON P.a_uaid = A.a_id WHERE P.a_tarih BETWEEN @T1 AND @T2"
        ' Each filter is appended only when set, and its value is bound as a parameter. The recipe
        ' is matched by code text, and the depots by the id in Tag, where 0 means unset.
        If Trim(TM_RECETE.Metin.Text) <> "" Then SQL &= " AND A.a_kod = @REC" : PRM.AddRange({"@REC", Trim(TM_RECETE.Metin.Text)})
        If Val(TM_GDEPO.Metin.Tag & "") <> 0 Then SQL &= " AND P.a_ugdepoid = @GD" : PRM.AddRange({"@GD", Val(TM_GDEPO.Metin.Tag & "")})
        If Val(TM_CDEPO.Metin.Tag & "") <> 0 Then SQL &= " AND P.a_ucdepoid = @CD" : PRM.AddRange({"@CD", Val(TM_CDEPO.Metin.Tag & "")})
        ' Pending means a_kalan > 0 and completed means a_kalan <= 0. A NULL remainder counts as
        ' 0, so such a plan lists as completed.
        If CB_UDURUM.SelectedIndex = 1 Then SQL &= " AND ISNULL(P.a_kalan, 0) > 0"
        If CB_UDURUM.SelectedIndex = 2 Then SQL &= " AND ISNULL(P.a_kalan, 0) <= 0"
        FARE(Me, 1)
        ' ORDER BY goes on last so it follows every appended filter.
        XGrid1.DataSource = SqlServer.Veritabani.Tablo(B_SQL, SQL & " ORDER BY P.a_tarih, P.a_id", PRM.ToArray())
        FARE(Me, 0)
        XGrid1.Focus()
    End Sub

    Private Sub B_EKLE_Click(sender As Object, e As EventArgs) Handles B_EKLE.Click
        ' TAB_IZIN is raised only for this tab switch and lowered again at once.
        TAB_IZIN = True : TabControl1.SelectedTab = TabControl1.TabPages(1) : TAB_IZIN = False
        Yenile("B_EKLE")
    End Sub

    ''' <summary>
    ''' Double-clicking a list row opens it for editing, the same as Düzelt.
    ''' </summary>
    Private Sub B_DUZELT_Click(sender As Object, e As EventArgs) Handles B_DUZELT.Click, XGrid1.XGrid_DoubleClick
        Duzelt_Incele("D")
    End Sub

    Private Sub B_INCELE_Click(sender As Object, e As EventArgs) Handles B_INCELE.Click
        Duzelt_Incele("I")
    End Sub

    ''' <summary>Listede seçili planı açar: "D" düzeltmek, "I" incelemek için (kaydet düğmesi gizli).</summary>
    Private Sub Duzelt_Incele(ByVal DI As String)
        Dim ID As Long = 0
        ' Any exception while reading the selected row's id is treated as no selection.
        Try
            ID = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            ID = 0
        End Try
        If ID = 0 Then MKUTU("Düzeltilmek / İncelenmek istenilen kayıt seçilmemiş.", "T", "Uyarı") : Exit Sub
        Dim T As DataTable = Kayit_Oku(ID)
        If T.Rows.Count = 0 Then MKUTU("Düzeltilmek / İncelenmek istenilen kayıt bulunamıyor.", "T", "Uyarı") : Exit Sub
        TAB_IZIN = True : TabControl1.SelectedTab = TabControl1.TabPages(1) : TAB_IZIN = False
        ' In inspect mode ("I") the save button is hidden.
        B_KAYDET.Visible = (DI = "D")
        ' KKON.Tag now holds the plan id, which the completion and print handlers read.
        KKON.Text = "ESKİ KAYIT" : KKON.ForeColor = Color.Red : KKON.Tag = ID
        TM_KOD.Metin.Text = NULA(T, 0, "KOD")
        TM_ADI.Metin.Text = NULA(T, 0, "ADI")
        TB_TAR.TextBox1.Text = TTAR.KTAR(NULA(T, 0, "TAR"))
        TB_CID.Metin.Tag = NULN(T, 0, "CID") : TB_CID.Metin.Text = NULA(T, 0, "CARKOD") : LB_CID.Text = NULA(T, 0, "CARADI")
        TB_UAID.Metin.Tag = NULN(T, 0, "UAID") : TB_UAID.Metin.Text = NULA(T, 0, "AGKOD") : LB_UAID.Text = NULA(T, 0, "AGADI")
        TN_MIKTAR.TextBox1.Text = NULD(T, 0, "MIKTAR")
        G_depo.SelectedValue = NULN(T, 0, "a_ugdepoid")
        C_depo.SelectedValue = NULN(T, 0, "a_ucdepoid")
        ' The realized and remaining amounts are shown as stored on the plan.
        Label6.Text = NULD(T, 0, "GERCEK")
        Label7.Text = NULD(T, 0, "KALAN")
        ' The recipe and the depots stay as they are once orders hang on the plan.
        G_depo.Enabled = False : C_depo.Enabled = False : TB_UAID.Enabled = False : BT_UAID.Enabled = False
        ' The lines are loaded after the header is filled.
        DETAY_YUKLE(ID)
        ' Read-only also blocks the Ins handler below, so lines can be added only in "D" mode.
        XGrid2.GridView1.OptionsBehavior.ReadOnly = (DI <> "D")
    End Sub

    ''' <summary>Planı, satırlarını ve satırların üretim emirlerini (stok hareketleriyle) siler.</summary>
    Private Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        Dim ID As Long = 0
        Try
            ID = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            ID = 0
        End Try
        If ID = 0 Then MKUTU("Silinmek istenilen kayıt seçilmemiş.", "T", "Uyarı") : Exit Sub
        If MKUTU("Kaydı Silmek İstiyor musunuz ?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        ' The order ids are collected from the lines before the lines are deleted; deleting lines
        ' first would lose them. Uretim_Emri_Sil returns at once for id 0.
        Dim D As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_emir_id FROM " & KUL.tfrm & "urtpldet WHERE a_masid = @ID", "@ID", ID)
        For S As Integer = 0 To D.Rows.Count - 1
            Uretim_Emri_Sil(NULN(D, S, "a_emir_id"))
        Next
        ' Lines go before the master row. The list is then refreshed through Bul.
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "urtpldet WHERE a_masid = @ID", "@ID", ID)
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "urtplmas WHERE a_id = @ID", "@ID", ID)
        B_BUL.PerformClick()
    End Sub

    Private Sub B_CIKIS_Click(sender As Object, e As EventArgs) Handles B_CIKIS.Click
        ' Tag "0" tells a caller using the selection mode that nothing was chosen; B_SEC sets "1".
        Tag = "0"
        Dispose()
    End Sub

    ''' <summary>Kayıtlı bir satırda değişen hücre satırı "değişti" (a_rev) işaretler: kaydederken emri yeniden oluşturulur.</summary>
    Private Sub XGrid2_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid2.XGrid_CellValueChanged
        ' Writes to a_rev itself are ignored, so setting it below does not re-enter this handler.
        If e.Column Is Nothing OrElse e.Column.FieldName = "a_rev" Then Exit Sub
        ' Only saved lines (a_id not 0) are flagged; rows added with Ins keep a_id 0.
        If XGrid2.X_NULN(e.RowHandle, "a_id") <> 0 Then XGrid2.GridView1.SetRowCellValue(e.RowHandle, "a_rev", 1)
    End Sub

    ''' <summary>Cari ve reçete seçimi: liste düğmesi, F3, koddan bulma.</summary>
    Private Sub BT_CID_Click(sender As Object, e As EventArgs) Handles BT_CID.Click
        Dim CY As New CARI_Y
        CY.ShowDialog()
        ' An ID of 0 from the dialog leaves the current cari as it was.
        If CY.ID <> 0 Then TB_CID.Metin.Tag = CY.ID : TB_CID.Metin.Text = CY.KOD : LB_CID.Text = CY.ADI
        TB_CID.Focus()
    End Sub

    Private Sub BT_UAID_Click(sender As Object, e As EventArgs) Handles BT_UAID.Click
        Dim Y As New A_YARDIM
        Y.YUKLE("AGAC_Y")
        Y.ShowDialog()
        ' An empty KOD means the dialog chose nothing, and the box is left unchanged.
        If Y.KOD <> "" Then TB_UAID.Metin.Tag = Y.ID : TB_UAID.Metin.Text = Y.KOD : LB_UAID.Text = Y.ADI
        Y.Dispose()
        TB_UAID.Focus()
    End Sub

    Private Sub TB_CID_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_CID.xEYAZ_KeyDown
        ' F3 reuses the button handler, so both paths behave the same.
        If e.KeyCode = Keys.F3 Then BT_CID_Click(sender, e)
    End Sub

    Private Sub TB_UAID_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_UAID.xEYAZ_KeyDown
        If e.KeyCode = Keys.F3 Then BT_UAID_Click(sender, e)
    End Sub

    Private Sub TB_CID_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles TB_CID.xEYAZ_LostFocus
        ' Tag and name are overwritten from this lookup whenever focus leaves the box, so a typed
        ' code replaces an id picked before.
        Dim T As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_kod, a_adi FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Trim(TB_CID.Metin.Text))
        TB_CID.Metin.Tag = NULN(T, 0, "a_id") : LB_CID.Text = NULA(T, 0, "a_adi")
    End Sub

    Private Sub TB_UAID_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles TB_UAID.xEYAZ_LostFocus
        ' The recipe's name is taken from a_ack, the same column B_BUL shows as AGADI.
        Dim T As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_kod, a_ack FROM " & KUL.tper & "uagacmas WHERE a_kod = @KOD", "@KOD", Trim(TB_UAID.Metin.Text))
        TB_UAID.Metin.Tag = NULN(T, 0, "a_id") : LB_UAID.Text = NULA(T, 0, "a_ack")
    End Sub

    ''' <summary>Listenin süzgeci: reçete ve depolar (liste düğmesi, F3, koddan bulma; Tag seçilenin id'si).</summary>
    Private Sub BTN_RECETE_Click(sender As Object, e As EventArgs) Handles BTN_RECETE.Click
        Dim Y As New A_YARDIM
        Y.YUKLE("AGAC_Y")
        Y.ShowDialog()
        ' Tag is set here, but B_BUL filters the recipe by the code text.
        If Y.KOD <> "" Then TM_RECETE.Metin.Tag = Y.ID : TM_RECETE.Metin.Text = Y.KOD : LBL_RECETE.Text = Y.ADI
        Y.Dispose()
        TM_RECETE.Focus()
    End Sub

    Private Sub TM_RECETE_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TM_RECETE.xEYAZ_KeyDown
        If e.KeyCode = Keys.F3 Then BTN_RECETE_Click(sender, e)
    End Sub

    Private Sub TM_RECETE_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles TM_RECETE.xEYAZ_LostFocus
        Dim T As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_ack FROM " & KUL.tper & "uagacmas WHERE a_kod = @KOD", "@KOD", Trim(TM_RECETE.Metin.Text))
        TM_RECETE.Metin.Tag = NULN(T, 0, "a_id") : LBL_RECETE.Text = NULA(T, 0, "a_ack")
    End Sub

    Private Sub Depo_Sec(ByVal TM As Tmetin, ByVal LBL As Label)
        Dim Y As New A_YARDIM
        Y.YUKLE("AMBAR_Y")
        Y.ShowDialog()
        ' The picked code is resolved through Depo_Bul, so the Tag comes from the same ambar
        ' lookup as a typed code.
        If Y.KOD <> "" Then TM.Metin.Text = Y.KOD : Depo_Bul(TM, LBL)
        Y.Dispose()
        TM.Focus()
    End Sub

    Private Sub Depo_Bul(ByVal TM As Tmetin, ByVal LBL As Label)
        ' The depot is matched by a_kod; Tag gets its id and the label gets its name.
        Dim T As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "ambar WHERE a_kod = @KOD", "@KOD", Trim(TM.Metin.Text))
        TM.Metin.Tag = NULN(T, 0, "a_id") : LBL.Text = NULA(T, 0, "a_adi")
    End Sub

    Private Sub BTN_GDEPO_Click(sender As Object, e As EventArgs) Handles BTN_GDEPO.Click
        Depo_Sec(TM_GDEPO, LBL_GDEPO)
    End Sub

    Private Sub BTN_CDEPO_Click(sender As Object, e As EventArgs) Handles BTN_CDEPO.Click
        Depo_Sec(TM_CDEPO, LBL_CDEPO)
    End Sub

    Private Sub TM_GDEPO_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TM_GDEPO.xEYAZ_KeyDown
        If e.KeyCode = Keys.F3 Then Depo_Sec(TM_GDEPO, LBL_GDEPO)
    End Sub

    Private Sub TM_CDEPO_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TM_CDEPO.xEYAZ_KeyDown
        If e.KeyCode = Keys.F3 Then Depo_Sec(TM_CDEPO, LBL_CDEPO)
    End Sub

    Private Sub TM_GDEPO_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles TM_GDEPO.xEYAZ_LostFocus
        Depo_Bul(TM_GDEPO, LBL_GDEPO)
    End Sub

    Private Sub TM_CDEPO_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles TM_CDEPO.xEYAZ_LostFocus
        Depo_Bul(TM_CDEPO, LBL_CDEPO)
    End Sub

    ''' <summary>İhtiyaç listesinin "Geri Dön"ü: listeyi kapatır, plan yeniden görünür.</summary>
    Private Sub BTN_Gizle_Click(sender As Object, e As EventArgs) Handles BTN_Gizle.Click
        ' The material list is only hidden; its rows stay until the next İhtiyaç Listesi.
        GroupBox1.Visible = False
    End Sub

    ''' <summary>
    ''' İhtiyaç Listesi: planın reçetesindeki (TB_UAID) her malzemenin plan miktarı (TN_MIKTAR) için ihtiyacı, genel ve
    ''' sarfiyat deposundaki (C_depo) stoku ve eksiği, URETIM_ISLEM'in malzeme listesi gibi; liste planın üstünde açılır.
    ''' </summary>
    Private Sub BTN_IHTIYAC_Click(sender As Object, e As EventArgs) Handles BTN_IHTIYAC.Click
        ' Both checks are needed because the query multiplies by the quantity and filters by the
        ' recipe id.
        If Val(TB_UAID.Metin.Tag & "") = 0 Then MKUTU("Üretim Reçetesi hatalı.", "T", "Uyarı") : TB_UAID.Focus() : Exit Sub
        If TN_MIKTAR.D_Deger = 0 Then MKUTU("Miktar sıfır olamaz.", "T", "Uyarı") : TN_MIKTAR.Focus() : Exit Sub
        ' The columns are added only on the first open.
        If DGV1.ColumnCount = 0 Then
            Dim FF As New Font("Arial", 8, FontStyle.Bold)
            DGV1.X_Kolon_Ekle("T", 0, "Stok Adı", "a_adi", 200, 10, , , , True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FF)
            DGV1.X_Kolon_Ekle("HM", 1, "Ağaç Miktarı", "agacmik", 100, 10, , "##,##0.#0####", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FF)
            DGV1.X_Kolon_Ekle("HM", 2, "İhtiyaç", "ihtiyacmik", 100, 10, , "##,##0.#0####", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FF)
            DGV1.X_Kolon_Ekle("HM", 3, "Genel Stok", "genelmik", 100, 10, , "##,##0.#0####", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FF)
            DGV1.X_Kolon_Ekle("HM", 4, "Depo Stok", "depomik", 100, 10, , "##,##0.#0####", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FF)
            DGV1.X_Kolon_Ekle("HM", 5, "Depo Eksik", "depoeksik", 100, 10, , "##,##0.#0####", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FF)
        End If
        ' agacmik = a_mik / a_adet, ihtiyacmik = a_mik * a_adet * @MIK, and depoeksik = need minus
        ' depot stock. For example, with a_mik 2, a_adet 1, @MIK 50 and 30 in the depot, need is
        ' 100 and shortage is 70. A material with no stokdeg row for the depot shows 0 depot
        ' stock.
        Dim SQL As String = "SELECT S.a_adi, DET.a_mik / MAS.a_adet AS agacmik, DET.a_mik * MAS.a_adet * @MIK AS ihtiyacmik, S.a_kalan AS genelmik," &
            " ISNULL(SD.a_kalan, 0) AS depomik, DET.a_mik * MAS.a_adet * @MIK - ISNULL(SD.a_kalan, 0) AS depoeksik" &
            " FROM " & KUL.tper & "uagacdet AS DET INNER JOIN " & KUL.tper & "uagacmas AS MAS ON DET.a_tur = MAS.a_tur AND DET.a_id = MAS.a_id" &
            " INNER JOIN " & KUL.tfrm & "stok AS S ON DET.a_stok_id = S.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "stokdeg AS SD ON DET.a_stok_id = SD.a_id AND SD.a_ambid = @DEPO" &
            " WHERE MAS.a_id = @UAID ORDER BY DET.a_sira"
        ' @DEPO is the consumption depot (C_depo); if none is selected, 0 is passed.
        DGV1.DataSource = SqlServer.Veritabani.Tablo(B_SQL, SQL, "@MIK", TN_MIKTAR.D_Deger, "@DEPO", Val(C_depo.SelectedValue & ""), "@UAID", Val(TB_UAID.Metin.Tag & ""))
        GroupBox1.Visible = True
        ' BringToFront places the list above the plan controls.
        GroupBox1.BringToFront()
    End Sub

    ''' <summary>Depoda eksiği olan malzeme kırmızı (URETIM_ISLEM.XGrid1 gibi).</summary>
    Private Sub DGV1_XGrid_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles DGV1.XGrid_RowCellStyle
        ' Only a positive shortage is painted red; zero or surplus gets dim gray text.
        If DGV1.X_NULD(e.RowHandle, "depoeksik") > 0 Then
            e.Appearance.BackColor = Color.Red
        Else
            e.Appearance.ForeColor = Color.DimGray
        End If
    End Sub

    ''' <summary>Yazdır (liste sayfası ve listenin menüsü): bulunan planlar, listede göründükleri gibi.</summary>
    Private Sub BTN_ListeYazdir_Click(sender As Object, e As EventArgs) Handles BTN_ListeYazdir.Click, ToolStripMenuItem1.Click
        XGrid1.GridControl1.ShowPrintPreview()
    End Sub

    ''' <summary>Yazdır (plan sayfası): açık planın gerçekleşme satırları.</summary>
    Private Sub B_YAZDIR_Click(sender As Object, e As EventArgs) Handles B_YAZDIR.Click
        XGrid2.GridControl1.ShowPrintPreview()
    End Sub

    ''' <summary>Detay Yazdır: listede seçili plan incelenmek üzere açılır ve satırları yazdırılır.</summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Duzelt_Incele("I")
        ' Printing runs only when KKON.Tag holds a plan id after the open attempt.
        If Val(KKON.Tag & "") <> 0 Then B_YAZDIR_Click(sender, e)
    End Sub

    ''' <summary>Üretim Tamamlandı: kayıtlı plan bitmiş olarak işaretlenir (a_kesin 1; Guncelle 0 yazdığından yeniden kaydedilince açılır).</summary>
    Private Sub B_TAMAM_Click(sender As Object, e As EventArgs) Handles B_TAMAM.Click
        ' An unsaved plan has no id in KKON.Tag.
        If Val(KKON.Tag & "") = 0 Then MKUTU("Kaydedilmemiş plan tamamlanamaz.", "T", "Uyarı") : Exit Sub
        If MKUTU("Üretim tamamlandı olarak işaretlensin mi?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        ' The modifier is stored as the user code and today's date without a time.
        SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "urtplmas SET a_kesin = 1, a_muser = @KUL, a_mdate = @TAR WHERE a_id = @ID",
            "@KUL", Val(KUL.KOD), "@TAR", Now.Date, "@ID", Val(KKON.Tag & ""))
        MKUTU("Kayıt Güncellendi.", "T", "Bilgi")
    End Sub

    ''' <summary>Enter ilerletir: plan kodundan adına, listenin ilk tarihinden ikincisine, ikincisinden Bul'a.</summary>
    Private Sub Kutu_KeyDown(sender As Object, e As KeyEventArgs) Handles TM_KOD.xEYAZ_KeyDown, TbTarih1.xEYAZ_KeyDown, TbTarih2.xEYAZ_KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' Handled stops Enter from being processed further by the box.
        e.Handled = True
        If sender Is TM_KOD Then
            TM_ADI.Focus()
        ElseIf sender Is TbTarih1 Then
            TbTarih2.Focus()
        Else
            B_BUL.Focus()
        End If
    End Sub

    ''' <summary>Ins (ızgarada ya da hücrede) düzeltmeye açık kayıtlı plana bugün tarihli bir gerçekleşme satırı ekler.</summary>
    Private Sub XGrid2_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid2.XGrid_KeyDown, XGrid2.XGrid_Text_KeyDown
        ' Ins works only while the lines grid is editable, which means a plan opened with "D".
        If e.KeyCode <> Keys.Insert OrElse XGrid2.GridView1.OptionsBehavior.ReadOnly Then Exit Sub
        e.Handled = True
        XGrid2.GridView1.AddNewRow()
        ' The new row is addressed as handle RowCount - 1, the last row.
        XGrid2.GridView1.SetRowCellValue(XGrid2.RowCount - 1, "TAR", TTAR.TARIH)
    End Sub

End Class
