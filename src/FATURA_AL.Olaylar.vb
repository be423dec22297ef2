Imports eyaz
Imports eyaz.eyazdll4

' Event handlers of the purchase invoice that no piece held: written after the sales invoice
' (FATURA_SAT: its load, new, edit and process-number buttons, customer and warehouse boxes, line
' grid) on the purchase tables stkgmas/stkgdet and this form's own controls.
Partial Public Class FATURA_AL

    '---------------------------------------------------------------- the form

    Private Sub FATURA_AL_Load(sender As Object, e As EventArgs) Handles Me.Load
        BASAMAK = If(Parametre(-1, "059") = "", 14, CInt(Val(Parametre(-1, "059"))))
        Ozellik_Yukle("T-SET", Me)
        Me.Location = New Point(0, 0)
        Grid1_Yukle()
        Dim fnt As New Font("Arial", 8, FontStyle.Bold)
        ' The columns of the invoice list that Button2 fills (as on the sales invoice).
        Dim k As Integer = 0
        For Each c As String() In New String()() {
                New String() {"Evrak Türü", "a_tur", "0"}, New String() {"Evrak Id", "a_id", "0"}, New String() {"İşlem No", "a_kod", "100"},
                New String() {"Belge No", "a_bno", "100"}, New String() {"Tarih", "a_tarih", "100"}, New String() {"Cari İd", "c_id", "0"},
                New String() {"Ch.Kodu", "c_kod", "100"}, New String() {"Ch.Adı", "c_adi", "150"}, New String() {"Tutar", "a_tuttop", "100"},
                New String() {"Tahsilat Tutarı", "a_tahtut", "100"}, New String() {"Kdv Tutar", "a_kdvtop", "100"}, New String() {"Belge Türü", "Belge_Tur", "100"},
                New String() {"Evrak Açıklaması", "a_ack", "150"}, New String() {"Fatura Cari Adı", "a_fcari", "150"}, New String() {"Şube Adı", "a_subeadi", "150"},
                New String() {"Ekleyen Kullanıcı", "Kul_Adi", "150"}, New String() {"Fatura Grubu", "a_fattur", "100"}, New String() {"Döviz Türü", "a_dovadi", "100"}}
            Dim sayi As Boolean = c(1) = "a_tuttop" Or c(1) = "a_tahtut" Or c(1) = "a_kdvtop"
            DGV1.X_Kolon_Ekle("T", k, c(0), c(1), CInt(c(2)), 200, If(sayi, "0", ""), If(sayi, "##,##0.#0", If(c(1) = "a_tarih", "dd.MM.yyyy", "")), If(sayi, 4, 0), True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
            k += 1
        Next
        DGV1.X_Tasarim_Yukle()

        TbTarih1.TextBox1.Text = TARIH_FILTE_OKU(1, Name)
        TbTarih2.TextBox1.Text = TARIH_FILTE_OKU(2, Name)
        TbTarih3.TextBox1.Text = TTAR.TARIH
        TbTarih4.TextBox1.Text = TTAR.TARIH
        ComboBox13.Items.Clear()
        For Each s As String In New String() {"Yazıcı", "Ekran", "Grafik", "Grafik Özel", "Kullanıcı Tanımlı"}
            ComboBox13.Items.Add(Sozlukde_Bul(s, L_LISAN))
        Next
        ComboBox13.SelectedIndex = 0
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add(XL_Tumu) : ComboBox3.Items.Add(XL_ONAYLI) : ComboBox3.Items.Add(XL_ONAYSIZ)
        ComboBox3.SelectedIndex = 0
        CB_Tarih.Items.Clear()
        For Each s As String In New String() {"Kayıt Tarihi", "Ekleme Tarihi", "Güncellenme Tarihi"}
            CB_Tarih.Items.Add(Sozlukde_Bul(s, L_LISAN))
        Next
        CB_Tarih.SelectedIndex = 0

        Grid2_Olustur()
        tur_doldur(ComboBox2)
        CbMs1.Ekle_Data(SQL_TABLO("SELECT a_id, a_adi FROM " & KUL.tper & "maxid WHERE a_tur = N'SGFAT' ORDER BY a_adi", "T", False, False, False), "a_id", "a_adi", True)
        faturatur_doldur()
        ' Warehouses and users of the list filters, each with an "all" entry of id 0.
        Dim DT As DataTable = SQL_TABLO("SELECT a_id, a_adi FROM " & KUL.tfrm & "ambar ORDER BY a_adi", "T", True, True, True)
        DT.Rows.InsertAt(DT.NewRow(), 0) : DT.Rows(0)("a_id") = 0 : DT.Rows(0)("a_adi") = XL_Tumu
        D_Combo.DisplayMember = "a_adi" : D_Combo.ValueMember = "a_id" : D_Combo.DataSource = DT
        K_Combo.Items.Clear() : K_Combo.Items.Add(XL_Tumu)
        Dim KT As DataTable = SQL_TABLO("SELECT a_id, a_adi FROM tbl_user ORDER BY a_adi", "T", False, False, False)
        For i As Integer = 0 To KT.Rows.Count - 1
            ' The user id sits from character 200 on, where Button2 reads it.
            K_Combo.Items.Add(Yasla(NULA(KT, i, "a_adi"), 199, "SOL") & NULN(KT, i, "a_id"))
        Next
        K_Combo.SelectedIndex = 0
        genel.CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)
        ' The staff of the invoice: an empty first item, then each active name padded to 200
        ' characters with its id after it (as the sales invoice's Personel_doldur).
        ComboBox4.Items.Clear()
        ComboBox4.Items.Add("")
        Dim PT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "personel WHERE a_statu = @S ORDER BY a_adi", "@S", XL_Aktif)
        For i As Integer = 0 To PT.Rows.Count - 1
            ComboBox4.Items.Add(Yasla(NULA(PT, i, "a_adi"), 200, "SOL") & NULN(PT, i, "a_id"))
        Next
        ComboBox4.SelectedIndex = 0

        KULLANICI_DE_YETKI()
        Lisan_Yukle("T-SET", Me)
        HOK6_Yukle()
        yeni_belge("Load")
    End Sub

    '---------------------------------------------------------------- list and header buttons

    ''' <summary>"Ekle": a new invoice of the type chosen in ComboBox2.</summary>
    Public Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        If ComboBox2.Items.Count <= 0 Then
            SORU("Uyarı", "Belge türleri bulunamıyor", "T")
            Exit Sub
        End If
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        FTUR.Text = ComboBox2.Text
        FTUR.Tag = Trim(ComboBox2.SelectedValue.ToString)
        yeni_belge("Button3")
        FTUR.Text = ComboBox2.Text
        FTUR.Tag = Trim(ComboBox2.SelectedValue.ToString)
        Button7.Enabled = True
        BFis_Kaydet.Enabled = True
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        CB_IS_SUBE.SelectedValue = KUL.ID_SUBE
        stok_fisi(-1, -1)
        KULLANICI_DE_YETKI()
        ' The first click fetches a new process number, the second fills the document number.
        Button10.PerformClick()
        Button10.PerformClick()
        TextBox8.Focus()
    End Sub

    ''' <summary>"F5": the next process number, and on a new invoice the next document number.</summary>
    Public Sub Button10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button10.Click
        If Trim(TextBox7.Text) = "" Then
            IslemNoGetir(0)
        Else
            TextBox8.Focus()
        End If
        If KKON.Text = X_YENI_KAYIT Then
            TextBox8.Text = X_Belge_No(CLng(Val(FTUR.Tag)))
            TextBox7.ReadOnly = False
        End If
    End Sub

    ''' <summary>"Düzelt": the invoice chosen in the list is opened for editing.</summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        belge_duzelt()
        BFis_Kaydet.Enabled = True
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        BFis_Kaydet.Enabled = True
        yeni_belge("Button11")
    End Sub

    ''' <summary>The "..." beside the supplier code: the customer list (F3 on the code box).</summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Dim D_TB As New CARI_Y
        D_TB.ShowDialog()
        If D_TB.KOD <> "" Then
            TextBox19.Text = D_TB.KOD
            TextBox19_LostFocus(sender, e)
        End If
        D_TB.Dispose()
        TextBox19.Focus()
    End Sub

    ''' <summary>The "..." beside the warehouse code: the warehouse list.</summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Dim YR As New A_YARDIM
        YR.YUKLE("AMBAR_Y")
        YR.ShowDialog()
        If YR.KOD <> "" Then
            TextBox12.Text = YR.KOD
            TextBox12_LostFocus(sender, e)
        End If
        YR.Dispose()
        TextBox12.Focus()
    End Sub

    ''' <summary>The supplier's id and name follow the typed code.</summary>
    Public Sub TextBox19_LostFocus(sender As Object, e As EventArgs) Handles TextBox19.LostFocus
        TextBox19.Tag = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox19.Text))
        Label27.Text = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_adi", TextBox19.Text)
    End Sub

    ''' <summary>The warehouse id and name follow the typed code.</summary>
    Public Sub TextBox12_LostFocus(sender As Object, e As EventArgs) Handles TextBox12.LostFocus
        TextBox12.Tag = Val(VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox12.Text))
        Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_adi", TextBox12.Text)
    End Sub

    Private Sub TextBox19_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox19.KeyDown
        If e.KeyCode = Keys.F3 Then Button14.PerformClick()
    End Sub

    Private Sub TextBox12_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox12.KeyDown
        If e.KeyCode = Keys.F3 Then Button12.PerformClick()
    End Sub

    '---------------------------------------------------------------- the lines grid

    Private Sub XGrid1_XGrid_But_Click(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles XGrid1.XGrid_But_Click
        If Button7.Enabled = False Then
            SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            Exit Sub
        End If
        If XGrid1.GridView1.FocusedColumn.Name <> "skod" Then Exit Sub
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then Exit Sub
        End If
        F_STOK.ShowDialog()
        If F_STOK.Tag = "SEC" Then XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "skod", F_STOK.KOD)
    End Sub

    Private Sub XGrid1_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanged
        ' SW stops this handler from re-entering: every SetRowCellValue below raises it again.
        If SW Then Exit Sub
        If Button7.Enabled = False Then
            SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            Exit Sub
        End If
        Dim SATIR As Integer = e.RowHandle
        If SATIR < 0 Then SATIR = 0
        SW = True
        If e.Column.Name = "skod" Then
            If Not Kalem_Doldur(SATIR, XGrid1.X_NULA(SATIR, "skod")) Then SW = False : Exit Sub
        End If
        If e.Column.Name = "sdovadi" Then
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtur", Val(VT_BILGI("tbl_doviz", "a_kod", "a_id", XGrid1.X_NULA(SATIR, "sdovadi"))))
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovkur", doviz_kuru(XGrid1.X_NULN(SATIR, "sdovtur"), TextBox5.Text))
        End If
        If XGrid1.X_NULN(SATIR, "sid") <> 0 Then
            T_KALEM_HESAPLA(SATIR, "H", e.Column.Name)
            T_TOPLAM_HESAPLA()
            Kalem_Yaz(SATIR)
        End If
        SW = False
    End Sub

    ''' <summary>
    ''' Fills grid row SATIR from the stock card of code KOD (its purchase price and VAT) when the
    ''' row holds another stock or none; a new invoice is saved first. False when nothing is found.
    ''' </summary>
    Private Function Kalem_Doldur(ByVal SATIR As Integer, ByVal KOD As String) As Boolean
        If Trim(KOD) = "" OrElse Not ST_KART.BUL(KOD) Then
            SORU("Dikkat", "Stok kaydı bulunamadı.", "T")
            XGrid1.GridView1.SetRowCellValue(SATIR, "skod", VT_BILGI(KUL.tfrm & "stok", "a_id", "a_kod", XGrid1.X_NULN(SATIR, "sid")))
            Return False
        End If
        If XGrid1.X_NULN(SATIR, "sid") = Val(ST_KART.SKART.S00_id) Then Return True
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then Return False
        End If
        Dim PrF As New X_Fiyat_Bilgi
        PrF.Fil_AL_SAT = "AL"
        PrF.Fil_Tur = Val(FTUR.Tag)
        PrF.Fil_Cari_Id = Val(TextBox19.Tag)
        PrF.Fil_Cari_Kod = TextBox19.Text
        PrF.Fil_Isl_Tarih = TextBox5.Text
        PrF.Fil_STB = ST_KART
        PrF.X_Fiyat_Getir()
        With XGrid1.GridView1
            .SetRowCellValue(SATIR, "sid", ST_KART.SKART.S00_id)
            .SetRowCellValue(SATIR, "skod", ST_KART.SKART.S01_kod)
            .SetRowCellValue(SATIR, "sadi", ST_KART.SKART.S02_adi)
            .SetRowCellValue(SATIR, "sack", ST_KART.SKART.S02_adi)
            .SetRowCellValue(SATIR, "sbrm", ST_KART.SKART.S03_birim)
            .SetRowCellValue(SATIR, "sabirim", ST_KART.SKART.S03_birim)
            .SetRowCellValue(SATIR, "sbrmcarp", 1)
            .SetRowCellValue(SATIR, "sbrmmik", 1)
            .SetRowCellValue(SATIR, "sbrmfiy", PrF.RET_Fiyat)
            .SetRowCellValue(SATIR, "skdvo", Val(ST_KART.SKART.S08_sakdvor))
            .SetRowCellValue(SATIR, "sisko", PrF.RET_Isk1)
            .SetRowCellValue(SATIR, "sdovtur", 0)
            .SetRowCellValue(SATIR, "sdovkur", 1)
            .SetRowCellValue(SATIR, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", 0))
            .SetRowCellValue(SATIR, "a_ambar_id", Val(TextBox12.Tag))
            .SetRowCellValue(SATIR, "a_ambar_adi", Label21.Text)
            .SetRowCellValue(SATIR, "itur", Val(FTUR.Tag))
            .SetRowCellValue(SATIR, "ino", Val(K_ID.Text))
        End With
        Return True
    End Function

    ''' <summary>
    ''' Writes grid row SATIR to its stkgdet line: a row without a line number gets the next one and
    ''' is added, the others are rewritten.
    ''' </summary>
    Private Sub Kalem_Yaz(ByVal SATIR As Integer)
        Dim S As String
        If XGrid1.X_NULN(SATIR, "sira") = 0 Then
            Dim SIRA As Long = NULN(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT MAX(a_sira) AS EBID FROM " & KUL.tper & "stkgdet WHERE a_tur = @TUR AND a_id = @ID", "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text)), 0, "EBID") + 1
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "stkgdet (a_tur, a_id, a_sira, a_fattur, a_fatid) VALUES (@TUR, @ID, @SIRA, @TUR, @ID)",
                "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", SIRA)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sira", SIRA)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sirano", SIRA)
        End If
        S = "UPDATE " & KUL.tper & "stkgdet SET"
        S &= " a_sirano = @SIRANO, a_tarih = @TARIH, a_cari_id = @CARI, a_stok_id = @STOK, a_ambar_id = @AMBAR,"
        S &= " a_mik = @MIK, a_brmfiy = @BRMFIY, a_kdv = @KDV, a_kdvtut = @KDVTUT,"
        S &= " a_isk = @ISK, a_isk1 = @ISK1, a_isk2 = @ISK2, a_isk3 = @ISK3, a_isk4 = @ISK4, a_isk5 = @ISK5, a_isktut = @ISKTUT,"
        S &= " a_tutar = @TUTAR, a_ack = @ACK, a_indirim = @INDIRIM, a_gsisko = @GSISKO, a_gsiskt = @GSISKT, a_did = @DID, a_dtut = @DTUT, a_dkur = @DKUR,"
        S &= " a_sbrm = @SBRM, a_sbrmcrp = @SBRMCRP, a_sbrmmik = @SBRMMIK, a_sbrmfiy = @SBRMFIY,"
        S &= " a_otv = @OTV, a_otvtut = @OTVTUT, a_oivy = @OIVY, a_oivt = @OIVT, a_bloke = 0, a_kesin = 0"
        S &= " WHERE a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA"
        With XGrid1
            Global.SqlServer.Veritabani.Calistir(B_SQL, S,
                "@SIRANO", .X_NULN(SATIR, "sirano"), "@TARIH", Tarih_Prm(TextBox5.Text), "@CARI", Val(TextBox19.Tag),
                "@STOK", .X_NULN(SATIR, "sid"), "@AMBAR", .X_NULN(SATIR, "a_ambar_id"),
                "@MIK", .X_NULD(SATIR, "smik"), "@BRMFIY", .X_NULD(SATIR, "sfiyat"), "@KDV", .X_NULD(SATIR, "skdvo"), "@KDVTUT", .X_NULD(SATIR, "tut_kdv"),
                "@ISK", .X_NULD(SATIR, "sisko"), "@ISK1", .X_NULD(SATIR, "sisko1"), "@ISK2", .X_NULD(SATIR, "sisko2"),
                "@ISK3", .X_NULD(SATIR, "sisko3"), "@ISK4", .X_NULD(SATIR, "sisko4"), "@ISK5", .X_NULD(SATIR, "sisko5"), "@ISKTUT", .X_NULD(SATIR, "tut_isk"),
                "@TUTAR", .X_NULD(SATIR, "tut_top"), "@ACK", .X_NULA(SATIR, "sack"), "@INDIRIM", .X_NULD(SATIR, "a_indirim"),
                "@GSISKO", .X_NULD(SATIR, "a_gsisko"), "@GSISKT", .X_NULD(SATIR, "a_gsiskt"),
                "@DID", .X_NULN(SATIR, "sdovtur"), "@DTUT", .X_NULD(SATIR, "sdovtut"), "@DKUR", .X_NULD(SATIR, "sdovkur"),
                "@SBRM", .X_NULA(SATIR, "sabirim"), "@SBRMCRP", .X_NULD(SATIR, "sbrmcarp"), "@SBRMMIK", .X_NULD(SATIR, "sbrmmik"), "@SBRMFIY", .X_NULD(SATIR, "sbrmfiy"),
                "@OTV", .X_NULD(SATIR, "otvy"), "@OTVTUT", .X_NULD(SATIR, "otvt"), "@OIVY", .X_NULD(SATIR, "oivy"), "@OIVT", .X_NULD(SATIR, "oivt"),
                "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", .X_NULN(SATIR, "sira"))
        End With
    End Sub

    Private Sub XGrid1_Resize(sender As Object, e As EventArgs) Handles XGrid1.Resize
        ' The unit combo sits over a cell, so it is hidden when the grid changes.
        BIRIMLER.Visible = False
    End Sub

    Private Sub XGrid1_XGrid_LeftCoordChanged(sender As Object, e As EventArgs) Handles XGrid1.XGrid_LeftCoordChanged
        BIRIMLER.Visible = False
    End Sub

    Private Sub XGrid1_XGrid_TopRowChanged(sender As Object, e As EventArgs) Handles XGrid1.XGrid_TopRowChanged
        BIRIMLER.Visible = False
    End Sub

    Private Sub XGrid1_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid1.XGrid_RowCellClick
        XGrid1.GridView1.ShowEditor()
    End Sub

    ''' <summary>Ins adds a line at the end of the grid, unless the last one is still empty.</summary>
    Private Sub XGrid1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_KeyDown
        If e.KeyCode <> Keys.Insert Or Button7.Enabled = False Then Exit Sub
        e.Handled = True
        If XGrid1.Rows.Count > 0 AndAlso XGrid1.X_NULN(XGrid1.Rows.Count - 1, "sid") = 0 Then Exit Sub
        XGrid1.GridView1.AddNewRow()
        XGrid1.GridView1.FocusedRowHandle = XGrid1.Rows.Count - 1
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
    End Sub

End Class
