Imports eyaz
Imports eyaz.eyazdll4

' Menu items, buttons and boxes of the offer form, working as the same
' controls of the order and invoice forms (SIPARIS, FATURA_SAT, IRSALIYE_AL) on the offer's tables.
Partial Public Class TEKLIFLER

    ''' <summary>Ek Notlar: the extra notes of the saved offer.</summary>
    Private Sub EkNotGetir_Click(sender As Object, e As EventArgs) Handles EkNotGetir.Click
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belgeye Eknot girilemez. Önce belgeyi kaydedin.", "T")
            Exit Sub
        End If
        Dim EKN As New EK_NOTLAR()
        EKN.TextBox7.Text = TextBox7.Text
        EKN.TextBox7.Tag = K_ID.Text
        EKN.FTUR.Text = FTUR.Text
        EKN.FTUR.Tag = FTUR.Tag
        EKN.not_oku()
        EKN.ShowDialog()
        TextBox7.Focus()
    End Sub

    ''' <summary>Grup Bilgisi: the line's offer group goes to it and every line below.</summary>
    Private Sub Grup_Yay_Click(sender As Object, e As EventArgs) Handles Grup_Yay.Click
        Dim S As Integer = XGrid1.X_Secili_Satir
        Dim Ad As String = XGrid1.X_NULA(S, "tekgrupadi")
        Degeri_Yay(S, XGrid1.X_NULN(S, "tekgrupid"), "tekgrupid")
        Degeri_Yay(S, Ad, "tekgrupadi")
    End Sub

    ''' <summary>The VAT total opens the VAT withholding panel (KDV Tevkifatı Uygula).</summary>
    Private Sub Label18_Click(sender As Object, e As EventArgs) Handles Label18.Click
        MenuItem2.PerformClick()
    End Sub

    Private Sub MenuItem7_Click(sender As Object, e As EventArgs) Handles MenuItem7.Click
        Dim F As New Kdv_Matrah_Goster
        F.IDD = Val(K_ID.Text)
        F.TUR = Val(FTUR.Tag)
        F.Frm = "TEKLIF"
        F.ShowDialog()
    End Sub

    ''' <summary>Kopyala: the copy menu (as received or as given offer) under the button.</summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ContextMenu1.Show(SimpleButton2, New Point(0, SimpleButton2.Height))
    End Sub

    Private Sub SU_MenuItem7_Click(sender As Object, e As EventArgs) Handles SU_MenuItem7.Click
        Teklif_Kopyala(38)
    End Sub

    Private Sub SU_MenuItem8_Click(sender As Object, e As EventArgs) Handles SU_MenuItem8.Click
        Teklif_Kopyala(39)
    End Sub

    ''' <summary>
    ''' Copies the offer chosen in the list into a new, unapproved offer of type YTUR with the next
    ''' number of that type and today's date, its lines with it (SIPARIS.Siparis_Kopyala on Teklifmas/Teklifdet).
    ''' </summary>
    Private Sub Teklif_Kopyala(ByVal YTUR As Long)
        If DGV1.Rows.Count = 0 Then SORU("Uyarı", "Kopyalanacak kayıt seçilmemiş", "T") : Exit Sub
        Dim TUR As Long = DGV1.X_NULN(DGV1.X_Secili_Satir, "a_tur")
        Dim ID As Long = DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id")
        If TUR = 0 Or ID = 0 Then Exit Sub
        Dim MAS As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM " & KUL.tfrm & "Teklifmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
        If MAS.Rows.Count = 0 Then SORU("Uyarı", "Kopyalanacak belge bulunamıyor. Başka bir kullanıcı silmiş olabilir.", "T") : Exit Sub
        If SORU("Dikkat", DGV1.X_NULA(DGV1.X_Secili_Satir, "a_kod") & " nolu teklif " & VT_BILGI(KUL.tper & "maxid", "a_id", "a_adi", YTUR) & " olarak kopyalanacak.", "HE") = XL_Hayir Then Exit Sub
        Dim YID As Long = CLng(Val(NULA(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT ISNULL(MAX(a_id), 0) + 1 AS YID FROM " & KUL.tfrm & "Teklifmas WHERE a_tur = @TUR", "@TUR", YTUR), 0, "YID")))
        Dim DET As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM " & KUL.tfrm & "Teklifdet WHERE a_tur = @TUR AND a_id = @ID ORDER BY a_sira", "@TUR", TUR, "@ID", ID)
        Dim R As DataRow = MAS.Rows(0)
        R("a_tur") = YTUR : R("a_id") = YID : R("a_kod") = YID.ToString.PadLeft(10, "0"c)
        R("a_tarih") = Date.Today : R("a_kesin") = 0
        Satir_Ekle(KUL.tfrm & "Teklifmas", R)
        For Each D As DataRow In DET.Rows
            D("a_tur") = YTUR : D("a_id") = YID : D("a_kesin") = 0 : D("a_tarih") = Date.Today
            Satir_Ekle(KUL.tfrm & "Teklifdet", D)
        Next
        SORU("Bilgi", "Teklif " & R("a_kod") & " nolu olarak kopyalandı.", "T")
        ComboBox1.SelectedValue = CInt(YTUR)
        Button2_Click(Button2, EventArgs.Empty)
    End Sub

    ''' <summary>Inserts the row R, column by column, into table TABLO.</summary>
    Private Sub Satir_Ekle(ByVal TABLO As String, ByVal R As DataRow)
        Dim K As New List(Of String), P As New List(Of String), PRM As New List(Of Object)
        For Each C As DataColumn In R.Table.Columns
            K.Add(C.ColumnName) : P.Add("@P" & P.Count) : PRM.AddRange({P(P.Count - 1), R(C)})
        Next
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & TABLO & " (" & String.Join(", ", K) & ") VALUES (" & String.Join(", ", P) & ")", PRM.ToArray())
    End Sub

    ''' <summary>Moving the splitter lays the panels out again, as resizing the form does.</summary>
    Private Sub Splitter2_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles Splitter2.SplitterMoved
        Size_Degisti()
    End Sub

    ''' <summary>The unit combo sits over a cell, so it is hidden when the grid moves under it (as on the order and invoice forms).</summary>
    Private Sub XGrid1_Kaydi(sender As Object, e As EventArgs) Handles XGrid1.Resize, XGrid1.XGrid_LeftCoordChanged, XGrid1.XGrid_TopRowChanged
        BIRIMLER.Visible = False
    End Sub

    ''' <summary>On another line of the quantity column the line's quantity is kept as the old one, as a column change does.</summary>
    Private Sub XGrid1_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid1.XGrid_FocusedRowChanged
        If XGrid1.X_Secili_Sutun = "sbrmmik" Then eskiMik = XGrid1.X_NULD(XGrid1.Sec_Sat, "sbrmmik")
    End Sub

    '---------------------------------------------------------------- the general discount box, as on the sales invoice

    Private Sub TextBox20_GotFocus(sender As Object, e As EventArgs) Handles TextBox20.GotFocus
        TextBox20.Text = V_SIL(TextBox20.Text)
    End Sub

    ''' <summary>F6 gives every line the typed rate as its general discount; F5 turns the typed amount into that rate (Shift: on the amount without VAT).</summary>
    Private Sub TextBox20_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox20.KeyDown
        If e.KeyCode <> Keys.F5 And e.KeyCode <> Keys.F6 Then Exit Sub
        If Button7.Enabled = False Then Exit Sub
        Dim ORAN As Double = 0
        Dim EB As Double = Val(V_SIL(TextBox20.Text))
        If EB = 0 Then
            If MKUTU("Genel İskontoyu Kaldıralım mı ? ", "HE", "Uyarı") <> XL_Evet Then Exit Sub
        ElseIf e.KeyCode = Keys.F6 Then
            ORAN = EB
        Else
            Dim fttu, fktu, fiktu As Double
            For I As Integer = 0 To XGrid1.Rows.Count - 1
                fttu += XGrid1.X_NULD(I, "stutar")
                fktu += XGrid1.X_NULD(I, "tut_kdv")
                fiktu += XGrid1.X_NULD(I, "tut_isk")
            Next
            If fttu <= 0 Then Exit Sub
            ORAN = EB * 100 / If(e.Shift, fttu - fiktu, fttu + fktu - fiktu)
        End If
        For I As Integer = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULA(I, "skod") = "" Then Continue For
            XGrid1.GridView1.SetRowCellValue(I, "a_gsisko", ORAN)
            T_kalem_duzelt(I, XGrid1.X_NULA(I, "skod"))
        Next
        TextBox20.Text = 0
        T_TOPLAM_HESAPLA()
        belge_toplam()
        TextBox20.Focus()
    End Sub

    Private Sub TextBox20_LostFocus(sender As Object, e As EventArgs) Handles TextBox20.LostFocus
        TextBox20.Text = Format(Val(V_SIL(TextBox20.Text)), "##,##0.#0######")
    End Sub

    '---------------------------------------------------------------- confirming an offer and taking the confirmation back

    ''' <summary>The offer's screen as confirmed (KESIN 1) or open for change (0), as belge_duzelt sets it.</summary>
    Private Sub Onay_Durumu(ByVal KESIN As Long)
        BFis_Kaydet.Text = If(KESIN <> 0, XL_ONAYIPTAL, XL_ONAYLA)
        Button7.Enabled = (KESIN = 0)
        For Each C As Control In {TextBox20, TextBox7, TextBox19, TextBox12, ComboBox7, Button10, Button14, Button12}
            C.Enabled = (KESIN = 0)
        Next
    End Sub

    ''' <summary>
    ''' "Onayla": the saved offer is written and confirmed (belge_kaydet with a_kesin 1). On a confirmed offer the button reads
    ''' "Onay İptal": the revision panel (GroupBox9) shows the user, the date and the next revision number and asks why.
    ''' </summary>
    Private Sub BFis_Kaydet_Click(sender As Object, e As EventArgs) Handles BFis_Kaydet.Click
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belge onaylanamaz.", "T") : TextBox7.Focus() : Exit Sub
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then
            If Not Onay_Silebilirmi(Me) Then TextBox9.Focus() : Exit Sub
            Label72.Text = KUL.ADI
            Label74.Text = TTAR.TARIH
            Label76.Text = (NULN(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT COUNT(*) AS SAY FROM " & KUL.tfrm & "TeklifRmas WHERE a_tur = @TUR AND a_id = @ID",
                "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text)), 0, "SAY") + 1).ToString
            TextBox38.Text = ""
            GroupBox9.BringToFront()
            GroupBox9.Visible = True
            TextBox38.Focus()
            Exit Sub
        End If
        belge_kaydet(1)
        Onay_Durumu(NULN(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_kesin FROM " & KUL.tfrm & "Teklifmas WHERE a_tur = @TUR AND a_id = @ID",
            "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text)), 0, "a_kesin"))
    End Sub

    ''' <summary>
    ''' "Onay İptal" of the revision panel: the confirmed offer is kept as a revision that the revision screen (TEKLIFLER_R)
    ''' lists, its header in TeklifRmas under a new a_ref_id with the number, user, date and reason, its lines in TeklifRdet
    ''' under that a_ref_mas; then the offer is open for change again.
    ''' </summary>
    Private Sub SimpleButton8_Click(sender As Object, e As EventArgs) Handles SimpleButton8.Click
        If Trim(TextBox38.Text) = "" Then SORU("Uyarı", "Revizyon sebebi girilmelidir.", "T") : TextBox38.Focus() : Exit Sub
        Dim TUR As Long = CLng(Val(FTUR.Tag)), ID As Long = CLng(Val(K_ID.Text))
        Dim REV As Long = CLng(NULN(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT ISNULL(MAX(a_ref_id), 0) + 1 AS YID FROM " & KUL.tfrm & "TeklifRmas"), 0, "YID"))
        Revizyona_Yaz("Teklifmas", "TeklifRmas", TUR, ID, {"a_ref_id", "a_rev_no", "a_rev_user", "a_rev_date", "a_rev_ack"},
            {"@P1", REV, "@P2", Label76.Text, "@P3", CStr(Val(KUL.KOD)), "@P4", Now, "@P5", Trim(TextBox38.Text)})
        Revizyona_Yaz("Teklifdet", "TeklifRdet", TUR, ID, {"a_ref_mas"}, {"@P1", REV})
        Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "Teklifmas SET a_kesin = 0 WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
        Onay_Durumu(0)
        ' The reason box is also read by the list's search (Button2) as an offer number: it is emptied once written.
        TextBox38.Text = ""
        GroupBox9.Visible = False
        TextBox9.Focus()
    End Sub

    ''' <summary>Copies the offer's rows of KAYNAK into HEDEF: the columns both tables have, and the revision's own columns (EK) with their values (PRM, @P1 on).</summary>
    Private Sub Revizyona_Yaz(ByVal KAYNAK As String, ByVal HEDEF As String, ByVal TUR As Long, ByVal ID As Long, ByVal EK() As String, ByVal PRM() As Object)
        Dim K As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM " & KUL.tfrm & KAYNAK & " WHERE 1 = 0")
        Dim H As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM " & KUL.tfrm & HEDEF & " WHERE 1 = 0")
        Dim ORTAK As New List(Of String)
        For Each C As DataColumn In H.Columns
            If K.Columns.Contains(C.ColumnName) AndAlso Array.IndexOf(EK, C.ColumnName.ToLower) < 0 Then ORTAK.Add(C.ColumnName)
        Next
        Dim DEGER As New List(Of String)
        For i As Integer = 1 To EK.Length
            DEGER.Add("@P" & i)
        Next
        Dim P As New List(Of Object)(PRM)
        P.AddRange({"@TUR", TUR, "@ID", ID})
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & HEDEF & " (" & String.Join(", ", ORTAK.Concat(EK)) & ") SELECT " &
            String.Join(", ", ORTAK.Concat(DEGER)) & " FROM " & KUL.tfrm & KAYNAK & " WHERE a_tur = @TUR AND a_id = @ID", P.ToArray)
    End Sub

    '---------------------------------------------------------------- the lines' menu

    ''' <summary>The right button opens the lines' menu (ContextMenu2) where it is pressed.</summary>
    Private Sub XGrid1_XGrid_MouseDown(sender As Object, e As MouseEventArgs) Handles XGrid1.XGrid_MouseDown
        If e.Button = MouseButtons.Right Then ContextMenu2.Show(CType(XGrid1, Control), New Point(e.X, e.Y))
    End Sub

    ''' <summary>"Teklif Detayı": the focused line's properties (Teklifdetoz) in the details panel (TEKDET), where Profil Ekle and Kaydet work on them.</summary>
    Private Sub TeklifDetay_Click(sender As Object, e As EventArgs) Handles TeklifDetay.Click
        If KKON.Text = X_YENI_KAYIT OrElse XGrid1.CurrentCell Is Nothing Then Exit Sub
        If XGrid1.X_NULN(XGrid1.CurrentCell.RowIndex, "sid") = 0 Then Exit Sub
        TEKDET.Size = New Size(420, 250)
        ' set before the table: Mono's DataGrid counts its new-row line when the table is bound, not when ReadOnly changes
        DG5.ReadOnly = Not Button7.Enabled
        DG5.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_ozellik, a_izahat FROM " & KUL.tfrm & "Teklifdetoz WHERE a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA ORDER BY a_no",
            "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", XGrid1.X_NULN(XGrid1.CurrentCell.RowIndex, "sira"))
        DG5.CaptionText = "[" & XGrid1.X_NULA(XGrid1.CurrentCell.RowIndex, "sadi") & "] Özellikleri"
        Label34.Text = ""
        TEKDET.BringToFront()
        TEKDET.Visible = True
    End Sub

    ''' <summary>"Döküman Bağla": the documents kept for this offer (Dokuman_Takip, owner the offer's type and id).</summary>
    Private Sub MenuItem6_Click(sender As Object, e As EventArgs) Handles MenuItem6.Click
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belgeye döküman bağlanamaz.", "T") : TextBox7.Focus() : Exit Sub
        Dim D As New Dokuman_Takip
        D.DOK_TUR.Text = CStr(Val(FTUR.Tag))
        D.K_ID.Text = K_ID.Text
        D.MdiParent = F_ANA
        D.Show()
    End Sub

    '---------------------------------------------------------------- the offers panel (GroupBox7, after the sales invoice's)

    ''' <summary>"Teklifleri Göster": the confirmed offer lines of the focused line's stock, the customer or both (ComboBox15), received or given (ComboBox16), over the lines.</summary>
    Private Sub MenuItem4_Click(sender As Object, e As EventArgs) Handles MenuItem4.Click
        If XGrid2.GridView1.Columns.Count = 0 Then
            Dim YZ As New Font("Arial", 8, FontStyle.Bold)
            Dim KOLON() As String = {"tarih", "Tarih", "skod", "Stok Kodu", "sadi", "Stok Adı", "miktar", "Miktar", "a_brmfiy", "Fiyat", "a_kdv", "Kdv%", "a_isk", "İsk%",
                                     "ckod", "Cari Kodu", "cadi", "Cari Adı", "a_ack", "Açıklama", "a_kod", "İşlem Nosu", "a_bno", "Belge Nosu"}
            For i As Integer = 0 To KOLON.Length - 1 Step 2
                XGrid2.X_Kolon_Ekle("T", i \ 2, KOLON(i + 1), KOLON(i), 100, 200, If(i >= 6 AndAlso i <= 12, "0", ""), If(i = 0, "dd.MM.yyyy", ""), 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, YZ)
            Next
            ComboBox16.Items.AddRange({Sozlukde_Bul("Alınan", L_LISAN), Sozlukde_Bul("Verilen", L_LISAN)})
            ComboBox16.SelectedIndex = If(Val(FTUR.Tag) = 38, 0, 1)
            ComboBox15.Items.AddRange({Sozlukde_Bul("Stok bazında", L_LISAN), Sozlukde_Bul("Cari bazında", L_LISAN), Sozlukde_Bul("Stok + Cari bazında", L_LISAN)})
            ComboBox15.SelectedIndex = 0
        End If
        GroupBox7.Location = New Point(0, 0)
        GroupBox7.Size = New Size(Panel6.Width, Panel6.Height)
        XGrid2.Size = New Size(GroupBox7.Width - 170, GroupBox7.Height - 30)
        For Each C As Control In {ComboBox16, ComboBox15, ComboBox13, SimpleButton6}
            C.Left = GroupBox7.Width - 160
        Next
        GroupBox7.BringToFront()
        GroupBox7.Visible = True
        TEKLIF_BUL()
    End Sub

    Private Sub Teklif_Filtresi_Degisti(sender As Object, e As EventArgs) Handles ComboBox15.SelectedIndexChanged, ComboBox16.SelectedIndexChanged
        TEKLIF_BUL()
    End Sub

    ''' <summary>Lists the panel's offer lines, as the sales invoice's TEKLIF_BUL does, into XGrid2.</summary>
    Public Sub TEKLIF_BUL()
        If GroupBox7.Visible = False Then Exit Sub
        Dim F As String = KUL.tfrm
        Dim S As String = "SELECT D.a_tur, D.a_id, D.a_sira, D.a_tarih AS tarih, K.a_kod AS skod, K.a_adi AS sadi, D.a_mik AS miktar, C.a_kod AS ckod, C.a_adi AS cadi," &
            " D.a_ack, D.a_brmfiy, D.a_kdv, D.a_isk, M.a_kod, M.a_bno" &
            " FROM " & F & "Teklifdet AS D INNER JOIN " & F & "Teklifmas AS M ON D.a_tur = M.a_tur AND D.a_id = M.a_id" &
            " INNER JOIN " & F & "stok AS K ON D.a_stok_id = K.a_id INNER JOIN " & F & "cari AS C ON D.a_cari_id = C.a_id" &
            " WHERE D.a_tur = @TUR AND M.a_kesin = 1"
        Dim Satir As Integer = If(XGrid1.CurrentCell Is Nothing, 0, XGrid1.CurrentCell.RowIndex)
        If ComboBox15.SelectedIndex <> 1 Then S &= " AND D.a_stok_id = @STOK"
        If ComboBox15.SelectedIndex <> 0 Then S &= " AND D.a_cari_id = @CARI"
        S &= " ORDER BY D.a_tarih"
        XGrid2.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, S, "@TUR", If(ComboBox16.SelectedIndex = 0, 38, 39), "@STOK", XGrid1.X_NULN(Satir, "sid"), "@CARI", Val(TextBox19.Tag))
    End Sub

    '---------------------------------------------------------------- the unit picker over the grid (as on the sales invoice)

    Private Birim_Dolduruluyor As Boolean = False

    ''' <summary>On the unit column of an open offer's stock line the unit picker opens over the cell with the card's three units.</summary>
    Private Sub Birim_Secici_Ac(sender As Object, e As EventArgs) Handles XGrid1.XGrid_FocusedColumnChanged, XGrid1.XGrid_FocusedRowChanged
        BIRIMLER.Visible = False
        If Button7.Enabled = False OrElse XGrid1.GridView1.FocusedColumn Is Nothing Then Exit Sub
        If XGrid1.GridView1.FocusedColumn.Name <> "sabirim" OrElse XGrid1.X_NULN(XGrid1.X_Secili_Satir, "sid") = 0 Then Exit Sub
        Dim reftur As String = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_reftur")
        If reftur = "SPK" Or reftur = "DPK" Or reftur = "RBK" Then Exit Sub
        Dim Kordinat As Rectangle = XGrid1.X_Koordinat(XGrid1.GridView1.FocusedRowHandle, XGrid1.GridView1.FocusedColumn.AbsoluteIndex)
        Dim rTablo As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_birim, a_1birim, a_1brmcar, a_2birim, a_2brmcar FROM " & KUL.tfrm & "stok WHERE a_id = @ID", "@ID", XGrid1.X_NULN(XGrid1.X_Secili_Satir, "sid"))
        Birim_Dolduruluyor = True
        BIRIMLER.Items.Clear()
        ' Each item is the unit name padded to 30 characters, a space, then its multiplier.
        BIRIMLER.Items.Add(Yasla(NULA(rTablo, 0, "a_birim"), 30, "SOL") & " " & "1")
        BIRIMLER.Items.Add(Yasla(NULA(rTablo, 0, "a_1birim"), 30, "SOL") & " " & NULD(rTablo, 0, "a_1brmcar"))
        BIRIMLER.Items.Add(Yasla(NULA(rTablo, 0, "a_2birim"), 30, "SOL") & " " & NULD(rTablo, 0, "a_2brmcar"))
        BIRIMLER.Location = New Point(Kordinat.X + 1 + XGrid1.Location.X, Kordinat.Y + XGrid1.Location.Y)
        BIRIMLER.Size = New Size(Kordinat.Width, Kordinat.Height)
        BIRIMLER.Visible = True
        BIRIMLER.BringToFront()
        BIRIMLER.Text = Yasla(XGrid1.X_NULA(XGrid1.X_Secili_Satir, "sabirim"), 30, "SOL") & " " & XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sbrmcarp")
        Birim_Dolduruluyor = False
        BIRIMLER.Focus()
    End Sub

    ''' <summary>Left goes back to the quantity cell of the same line, Enter or Right on to the unit price.</summary>
    Private Sub BIRIMLER_KeyDown(sender As Object, e As KeyEventArgs) Handles BIRIMLER.KeyDown
        Dim Sutun As String = ""
        If e.KeyCode = Keys.Left Then Sutun = "sbrmmik"
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Then Sutun = "sbrmfiy"
        If Sutun = "" Then Exit Sub
        e.Handled = True
        XGrid1.Focus()
        XGrid1.GridView1.FocusedRowHandle = XGrid1.X_Secili_Satir
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns(Sutun)
        XGrid1.GridView1.ShowEditor()
    End Sub

    ''' <summary>The unit chosen goes on the line with its multiplier; the unit price is the base price times the multiplier; the line is recalculated and saved.</summary>
    Private Sub BIRIMLER_SelectedIndexChanged(sender As Object, e As EventArgs) Handles BIRIMLER.SelectedIndexChanged
        If Trim(Mid(BIRIMLER.Text, 1, 30)) = "" OrElse Birim_Dolduruluyor Then Exit Sub
        Dim SATIR As Integer = XGrid1.X_Secili_Satir
        Dim CARPAN As Double = Val(Trim(Mid(BIRIMLER.Text, 30, Len(BIRIMLER.Text))))
        Dim ESKI_FIY As Double = XGrid1.X_NULD(SATIR, "sfiyat")
        If CARPAN <= 0 Then CARPAN = 1
        SW = True
        XGrid1.GridView1.SetRowCellValue(SATIR, "sabirim", Trim(Mid(BIRIMLER.Text, 1, 30)))
        XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmfiy", ESKI_FIY * CARPAN)
        XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmcarp", CARPAN)
        If XGrid1.X_NULN(SATIR, "sid") <> 0 Then T_kalem_duzelt(SATIR, XGrid1.X_NULA(SATIR, "skod"))
        SW = False
    End Sub

End Class
