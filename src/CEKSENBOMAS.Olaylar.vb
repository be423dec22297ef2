' Load fills the type, branch and transaction lists and the columns of both grids, then starts
' with an empty line table. The open slip's lines live in Satirlar, which is bound to XGrid2. A
' line not yet saved has a_id 0, and Toplam_Bul recomputes the total and the average due date
' after each change. Lines become records only when Kaydet runs: it inserts or updates the header,
' writes each unsaved line through Satir_Yaz and recomputes the header total from the cards.
' Removing a saved line or a whole slip goes through Satir_Sil, which reverses the account entry.
' KKON.Tag (the slip id) and B_ONAY.Text (whether the slip is confirmed) are the shared state that
' the handlers check.
Imports eyaz
Imports eyaz.eyazdll4

''' <summary>
''' Çek / senet bordrosu: the list (Load's lists and grid columns, Bul), a new slip of the chosen type
''' (Ekle / Yeni), its lines (cards through CEKSENKART: a new card for the entry types, a portfolio card
''' otherwise), and Kaydet / Sil / Onayla. Kaydet writes the slip (csbmas), each new line (csbdet), its
''' status record (csislem, the type's status becoming the card's) and the customer's account entry
''' (nakitgc: 23 for a slip that takes items in, 24 for one that gives them out, linked in csislem's
''' a_ngc_tur / a_ngc_id).
''' </summary>
Partial Public Class CEKSENBOMAS

    ''' <summary>
    ''' The column order of Satirlar is fixed by Satirlar_Yukle's SELECT. Button2 and Button16 add
    ''' rows by position in that order, so a change to the SELECT needs the same change in their
    ''' Rows.Add calls.
    ''' </summary>
    Private Satirlar As DataTable

    Private Sub CEKSENBOMAS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim fnt As New Font("Arial", 8, FontStyle.Bold)
        ' The slip types are the maxid rows whose a_tur is "CSBRD".
        Dim Turler As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tper & "maxid WHERE a_tur = @TUR ORDER BY a_id", "@TUR", "CSBRD")
        ' A new slip takes one of the slip types 100-103; 104 and on are the carry-over slips CEKSENKART_D and A_DEVIR write.
        CMB_ETUR.DisplayMember = "a_adi" : CMB_ETUR.ValueMember = "a_id" : CMB_ETUR.DataSource = Turler.Select("a_id < 104").CopyToDataTable
        ' The search list gets every type, including the carry-over types that the new-slip combo
        ' leaves out.
        CbMs2.X_Temizle() : CbMs2.Ekle_Data(Turler, "a_id", "a_adi")
        Dim Subeler As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "sube ORDER BY a_id")
        CbMs1.X_Temizle() : CbMs1.Ekle_Data(Subeler, "a_id", "a_adi")
        CmbSube.DisplayMember = "a_adi" : CmbSube.ValueMember = "a_id" : CmbSube.DataSource = Subeler.Copy
        Cmb_Islem.DisplayMember = "a_adi" : Cmb_Islem.ValueMember = "a_id"
        Cmb_Islem.DataSource = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tper & "csistur ORDER BY a_id")
        ' The search range starts on the first day of the current year and ends today.
        TbTarih1.TextBox1.Text = "01.01." & Year(Now) : TbTarih2.TextBox1.Text = TTAR.TARIH

        Dim i As Integer = 0
        ' Each entry gives a caption, a field, a third element that marks number columns with "0",
        ' and a display format. A caption starting with "@" gives a narrow 20-wide column and
        ' passes False where the shown columns pass True.
        For Each K As String() In {New String() {"@a_id", "a_id", "0", ""}, New String() {"Türü", "tur_adi", "", ""}, New String() {"Bordro Nosu", "a_kod", "", ""},
                                   New String() {"Açıklama", "a_aciklama", "", ""}, New String() {"Tarihi", "a_istar", "", "dd.MM.yyyy"}, New String() {"Cari Kodu", "c_kod", "", ""},
                                   New String() {"Cari Adı", "c_adi", "", ""}, New String() {"Banka Kodu", "b_kod", "", ""}, New String() {"Banka Adı", "b_adi", "", ""},
                                   New String() {"Tutarı", "a_tutar", "0", "##,###.#0"}, New String() {"Onay", "a_kesin", "0", ""}}
            XGrid1.X_Kolon_Ekle("T", i, K(0), K(1), If(K(0).StartsWith("@"), 20, 110), 50, K(2), K(3), If(K(2) = "0", 4, 0), True, Not K(0).StartsWith("@"),
                                Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
            i += 1
        Next
        i = 0
        ' The slip menus read the line's a_id (detail), KID (card), a_masid, a_ack, a_ngc_tur and TUTAR.
        For Each K As String() In {New String() {"@a_id", "a_id", "0", ""}, New String() {"@KID", "KID", "0", ""}, New String() {"@a_masid", "a_masid", "0", ""},
                                   New String() {"@a_isturid", "a_isturid", "0", ""}, New String() {"@a_ngc_tur", "a_ngc_tur", "0", ""}, New String() {"İşlem", "a_ack", "", ""},
                                   New String() {"Portföy No", "PNOSU", "", ""}, New String() {"Seri No", "SERINO", "", ""}, New String() {"Borçlusu", "BORCLU", "", ""},
                                   New String() {"Vade Tarihi", "VTAR", "", "dd.MM.yyyy"}, New String() {"Bankası", "BANKA", "", ""}, New String() {"Tutarı", "TUTAR", "0", "##,###.#0"}}
            XGrid2.X_Kolon_Ekle("T", i, K(0), K(1), If(K(0).StartsWith("@"), 20, 110), 50, K(2), K(3), If(K(2) = "0", 4, 0), True, Not K(0).StartsWith("@"),
                                Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
            i += 1
        Next
        ' An empty line table is loaded here, so the grid and the total start at zero and Satirlar
        ' exists before any line button is used.
        Satirlar_Yukle(0)
    End Sub

    ''' <summary>The slip's lines (csbdet with its card and status record); ID 0 gives an empty list.</summary>
    Public Sub Satirlar_Yukle(ByVal ID As Long)
        Satirlar = SqlServer.Veritabani.Tablo(B_SQL, "SELECT d.a_id, k.a_id AS KID, d.a_masid, d.a_isturid, i.a_ngc_tur, t.a_adi AS a_ack, k.a_portno AS PNOSU," &
            " k.a_serino AS SERINO, k.a_borclu AS BORCLU, k.a_vadetar AS VTAR, k.a_banka AS BANKA, k.a_tutar AS TUTAR" &
            " FROM " & KUL.tper & "csbdet d INNER JOIN " & KUL.tper & "cskart k ON d.a_kartid = k.a_id" &
            " LEFT OUTER JOIN " & KUL.tper & "csislem i ON d.a_islemid = i.a_id LEFT OUTER JOIN " & KUL.tper & "csistur t ON d.a_isturid = t.a_id" &
            " WHERE d.a_masid = @ID ORDER BY d.a_id", "@ID", ID)
        ' Every column is made writable and nullable, so rows added locally are accepted: those
        ' rows have a_id 0 and may have no due date.
        For Each C As DataColumn In Satirlar.Columns : C.ReadOnly = False : C.AllowDBNull = True : Next
        Toplam_Bul()
    End Sub

    ''' <summary>Rebinds the lines and sets the total and the average due date (weighted by amount).</summary>
    Private Sub Toplam_Bul()
        Dim Top As Double = 0, Gun As Double = 0
        For Each R As DataRow In Satirlar.Rows
            Top += Deg(R, "TUTAR")
            ' Each amount is weighted by its days from today to the due date. For example, 1000
            ' due in 30 days and 3000 due in 10 days give 60000 / 4000 = 15 days. A line with no
            ' due date adds to the total but not to the weighted days, which pulls the average
            ' toward today.
            If Not IsDBNull(R("VTAR")) Then Gun += Deg(R, "TUTAR") * (CDate(R("VTAR")).Date - Date.Today).TotalDays
        Next
        ' The DataSource is cleared first so the grid rebinds and shows rows added to the same
        ' table.
        XGrid2.DataSource = Nothing : XGrid2.DataSource = Satirlar
        L_TUTAR.Text = Format(Top, "###,##0.00")
        If Top <> 0 Then
            ORT_VADE.Text = CStr(Math.Round(Gun / Top))
            ORT_VADE_TAR.Text = Date.Today.AddDays(Math.Round(Gun / Top)).ToString("dd.MM.yyyy")
        Else
            ' With a zero total there is no average, so placeholders are shown instead of dividing
            ' by zero.
            ORT_VADE.Text = "0" : ORT_VADE_TAR.Text = "../../...."
        End If
    End Sub

    ''' <summary>A new slip of type Tur: empty fields, today's date, the next number.</summary>
    Private Sub Yeni_Bordro(ByVal Tur As Long)
        Dim T As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_adi FROM " & KUL.tper & "maxid WHERE a_id = @ID", "@ID", Tur)
        FTUR.Tag = Tur : FTUR.Text = NULA(T, 0, "a_adi")
        ' Even types are cheques and odd ones notes (100 cheque entry, 101 note entry, ...).
        islemCS = If(Tur Mod 2 = 0, "C", "S")
        TAB_IZIN = True : TabControl1.SelectedTab = TabControl1.TabPages(1) : TAB_IZIN = False
        ' Tag 0 marks the slip as unsaved, so Kaydet will insert a new header.
        KKON.Text = X_YENI_KAYIT : KKON.Tag = 0 : KKON.ForeColor = Color.Green
        B_KAYDET.Visible = True : B_ONAY.Text = XL_ONAYLA
        TM_ADI.Metin.Text = ""
        TB_ISTAR.TextBox1.Text = TTAR.TARIH
        TB_CID.Tag = 0 : TB_CID.Metin.Text = "" : LB_CID.Text = ""
        TB_BID.Tag = 0 : TB_BID.Metin.Text = "" : LB_BID.Text = ""
        ' Proposes the next slip number.
        B_F5_Click(Nothing, Nothing)
        Satirlar_Yukle(0)
        TM_KOD.Focus()
    End Sub

    Private Sub B_EKLE_Click(sender As Object, e As EventArgs) Handles B_EKLE.Click
        ' Val of an empty selection is 0, so nothing happens until a type is chosen.
        If Val(CMB_ETUR.SelectedValue & "") = 0 Then MKUTU("Eklenecek bordro türü seçilmemiş.", "T", "Uyarı") : Exit Sub
        Yeni_Bordro(Val(CMB_ETUR.SelectedValue & ""))
    End Sub

    Private Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click
        ' Starts another slip of the same type as the open one.
        Yeni_Bordro(Val(FTUR.Tag & ""))
    End Sub

    Private Sub B_F5_Click(sender As Object, e As EventArgs) Handles B_F5.Click
        ' The proposal is the highest slip id plus one, not the highest number in use: with
        ' highest id 57 it proposes "58". Kaydet still refuses a number that another slip already
        ' uses.
        TM_KOD.Metin.Text = CStr(NULN(SqlServer.Veritabani.Tablo(B_SQL, "SELECT MAX(a_id) AS EB FROM " & KUL.tper & "csbmas"), 0, "EB") + 1)
    End Sub

    Private Sub TM_KOD_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TM_KOD.xEYAZ_KeyDown
        If e.KeyCode = Keys.F5 Then B_F5_Click(sender, e)
    End Sub

    Private Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        Dim SQL As String = "SELECT m.a_id, t.a_adi AS tur_adi, m.a_kod, m.a_aciklama, m.a_istar, c.a_kod AS c_kod, c.a_adi AS c_adi, b.a_kod AS b_kod, b.a_adi AS b_adi, m.a_tutar, m.a_kesin" &
            " FROM " & KUL.tper & "csbmas m LEFT OUTER JOIN " & KUL.tper & "maxid t ON m.a_tur = t.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "cari c ON m.a_cid = c.a_id LEFT OUTER JOIN " & KUL.tfrm & "banka b ON m.a_bid = b.a_id" &
            " WHERE m.a_kod LIKE @KOD AND COALESCE(m.a_aciklama, N'') LIKE @ACK"
        ' The number and the description match from their start. An empty box gives "%", which
        ' matches everything, and the COALESCE lets a slip with no description match too.
        Dim Prm As New List(Of Object) From {"@KOD", Trim(Tmetin3.Metin.Text) & "%", "@ACK", Trim(Tmetin4.Metin.Text) & "%"}
        ' A non-zero Tag, set by Cari_Yaz, adds a customer filter; the bank filter below works the
        ' same way.
        If Val(Tmetin1.Tag & "") <> 0 Then SQL &= " AND m.a_cid = @CID" : Prm.AddRange({"@CID", CLng(Val(Tmetin1.Tag & ""))})
        If Val(Tmetin2.Tag & "") <> 0 Then SQL &= " AND m.a_bid = @BID" : Prm.AddRange({"@BID", CLng(Val(Tmetin2.Tag & ""))})
        If IsDate(TbTarih1.TextBox1.Text) Then SQL &= " AND m.a_istar >= @T1" : Prm.AddRange({"@T1", CDate(TbTarih1.TextBox1.Text)})
        ' The end date is compared with "less than the next day", so every time on the last day is
        ' included.
        If IsDate(TbTarih2.TextBox1.Text) Then SQL &= " AND m.a_istar < @T2" : Prm.AddRange({"@T2", CDate(TbTarih2.TextBox1.Text).AddDays(1)})
        ' The chosen types and branches are ids the lists were filled with; none chosen means all.
        If CbMs2.X_Secilen_Adet <> 0 Then SQL &= " AND m.a_tur IN (" & CbMs2.X_Secilenler("ID") & ")"
        ' Choosing every branch adds no filter. When filtering by branch, slips with no branch
        ' (null or 0) are still included.
        If CbMs1.X_Secilen_Adet <> 0 AndAlso CbMs1.X_Secilen_Adet < CbMs1.X_Toplam_Adet Then SQL &= " AND COALESCE(m.a_subeid, 0) IN (0," & CbMs1.X_Secilenler("ID") & ")"
        XGrid1.DataSource = SqlServer.Veritabani.Tablo(B_SQL, SQL & " ORDER BY m.a_istar, m.a_id", Prm.ToArray)
    End Sub

    Private Sub B_SEC_Click(sender As Object, e As EventArgs) Handles B_SEC.Click
        Duzelt_Incele("D", 0)
    End Sub

    Private Sub XGrid1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_KeyDown
        ' Enter opens the slip for viewing; B_SEC opens it for editing.
        If e.KeyCode = Keys.Enter Then e.Handled = True : Duzelt_Incele("I", 0)
    End Sub

    Private Sub B_YAZDIR_Click(sender As Object, e As EventArgs) Handles B_YAZDIR.Click
        ' Print preview needs the DevExpress printing library; without it only a message is shown.
        If XGrid1.GridControl1.IsPrintingAvailable = False Then MessageBox.Show("DevExpress.XtraPrinting Kütüpanesi Bulunamadı", "Hata") : Exit Sub
        XGrid1.GridControl1.ShowPrintPreview()
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ContextMenuStrip1.Show(SimpleButton2, New Point(0, SimpleButton2.Height))
    End Sub

    ' ---- customer and bank of the slip, and of the search ----

    Private Sub Cari_Yaz(ByVal T As Tmetin, ByVal L As Label, ByVal Sart As String, ByVal Deger As Object)
        ' Sart names the column to match: a_id when the value comes from a lookup, a_kod when the
        ' code was typed.
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_kod, a_adi FROM " & KUL.tfrm & "cari WHERE " & Sart & " = @D", "@D", Deger)
        T.Tag = NULN(DT, 0, "a_id") : T.Metin.Text = NULA(DT, 0, "a_kod")
        If L IsNot Nothing Then L.Text = NULA(DT, 0, "a_adi")
    End Sub

    Private Sub Banka_Yaz(ByVal T As Tmetin, ByVal L As Label, ByVal Sart As String, ByVal Deger As Object)
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_kod, a_adi FROM " & KUL.tfrm & "banka WHERE " & Sart & " = @D", "@D", Deger)
        T.Tag = NULN(DT, 0, "a_id") : T.Metin.Text = NULA(DT, 0, "a_kod")
        If L IsNot Nothing Then L.Text = NULA(DT, 0, "a_adi")
    End Sub

    Private Sub Cari_Sec(ByVal T As Tmetin, ByVal L As Label)
        Dim YARDIM As New CARI_Y
        YARDIM.ShowDialog()
        ' The customer lookup hands back an id, so the choice is resolved by a_id.
        If YARDIM.KOD <> "" Then Cari_Yaz(T, L, "a_id", YARDIM.ID)
        YARDIM.Dispose()
    End Sub

    Private Sub Banka_Sec(ByVal T As Tmetin, ByVal L As Label)
        Dim YARDIM As New A_YARDIM
        YARDIM.YUKLE("BANKA_Y")
        YARDIM.ShowDialog()
        If YARDIM.KOD <> "" Then Banka_Yaz(T, L, "a_id", YARDIM.ID)
        YARDIM.Dispose()
    End Sub

    Private Sub BT_CID_Click(sender As Object, e As EventArgs) Handles BT_CID.Click
        Cari_Sec(TB_CID, LB_CID)
    End Sub
    Private Sub TB_CID_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_CID.xEYAZ_KeyDown
        ' Focus is set back here after the lookup dialog closes.
        If e.KeyCode = Keys.F3 Then BT_CID.PerformClick() : TB_CID.Focus()
    End Sub
    Private Sub TB_CID_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles TB_CID.xEYAZ_LostFocus
        Cari_Yaz(TB_CID, LB_CID, "a_kod", Trim(TB_CID.Metin.Text))
    End Sub

    Private Sub BT_BID_Click(sender As Object, e As EventArgs) Handles BT_BID.Click
        Banka_Sec(TB_BID, LB_BID)
    End Sub
    Private Sub TB_BID_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_BID.xEYAZ_KeyDown
        If e.KeyCode = Keys.F3 Then BT_BID.PerformClick() : TB_BID.Focus()
    End Sub
    Private Sub TB_BID_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles TB_BID.xEYAZ_LostFocus
        Banka_Yaz(TB_BID, LB_BID, "a_kod", Trim(TB_BID.Metin.Text))
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Cari_Sec(Tmetin1, Nothing)
    End Sub
    Private Sub Tmetin1_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles Tmetin1.xEYAZ_KeyDown
        If e.KeyCode = Keys.F3 Then SimpleButton3.PerformClick() : Tmetin1.Focus()
    End Sub
    Private Sub Tmetin1_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles Tmetin1.xEYAZ_LostFocus
        ' An emptied search box clears the customer filter (Tag 0) without running a query.
        If Trim(Tmetin1.Metin.Text) = "" Then Tmetin1.Tag = 0 Else Cari_Yaz(Tmetin1, Nothing, "a_kod", Trim(Tmetin1.Metin.Text))
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Banka_Sec(Tmetin2, Nothing)
    End Sub
    Private Sub Tmetin2_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles Tmetin2.xEYAZ_KeyDown
        If e.KeyCode = Keys.F3 Then SimpleButton4.PerformClick() : Tmetin2.Focus()
    End Sub
    Private Sub Tmetin2_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles Tmetin2.xEYAZ_LostFocus
        If Trim(Tmetin2.Metin.Text) = "" Then Tmetin2.Tag = 0 Else Banka_Yaz(Tmetin2, Nothing, "a_kod", Trim(Tmetin2.Metin.Text))
    End Sub

    Private Sub Combo_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbSube.KeyDown, Cmb_Islem.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : Me.SelectNextControl(CType(sender, Control), True, True, True, True)
    End Sub

    ' ---- the lines ----

    ''' <summary>
    ''' Ekle: the chosen transaction type's card. The entry types (1-4, 37-40) make a new card for the
    ''' slip's customer; the others pick a card from the portfolio. The card joins the lines; Kaydet writes it.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Val of an empty selection is 0, which stops the handler below.
        Dim ISTUR As Long = Val(Cmb_Islem.SelectedValue & "")
        If ISTUR = 0 Then MKUTU("Eklenecek işlem türü seçilmemiş.", "T", "Uyarı") : Exit Sub
        Dim KID As Long = 0
        Dim FRM As New CEKSENKART
        FRM.ISTUR = ISTUR
        FRM.XCARID = Val(TB_CID.Tag & "")
        FRM.XBORCLUSU = LB_CID.Text
        Select Case ISTUR
            ' The entry types create a new card on the card form. Its KRTID after the dialog is
            ' the card to add, and 0 adds nothing.
            Case 1, 2, 3, 4, 37, 38, 39, 40
                FRM.XISLEM = "EKLE"
                FRM.ShowDialog()
                KID = FRM.KRTID
            Case Else
                FRM.XISLEM = "SEC"
                FRM.ShowDialog()
                ' For a portfolio pick, the card form signals a choice with Tag "1"; any other
                ' value leaves KID at 0.
                If FRM.Tag & "" = "1" Then KID = FRM.XGrid1.X_NULN(FRM.XGrid1.X_Secili_Satir, "a_id")
        End Select
        FRM.Dispose()
        If KID = 0 Then Exit Sub
        ' A card can appear only once among the slip's lines.
        For Each R As DataRow In Satirlar.Rows
            If Deg(R, "KID") = KID Then MKUTU("Bu kart bordroda zaten var.", "T", "Uyarı") : Exit Sub
        Next
        Dim K As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_portno, a_serino, a_borclu, a_vadetar, a_banka, a_tutar FROM " & KUL.tper & "cskart WHERE a_id = @ID", "@ID", KID)
        If K.Rows.Count = 0 Then Exit Sub
        ' Values follow the column order of Satirlar: a_id 0 (unsaved), card id, slip id,
        ' transaction type, no account entry yet, the type's name, then the card's own fields.
        Satirlar.Rows.Add(0, KID, Val(KKON.Tag & ""), ISTUR, 0, Cmb_Islem.Text, NULA(K, 0, "a_portno"), NULA(K, 0, "a_serino"), NULA(K, 0, "a_borclu"),
                          K.Rows(0)("a_vadetar"), NULA(K, 0, "a_banka"), NULD(K, 0, "a_tutar"))
        Toplam_Bul()
    End Sub

    ''' <summary>
    ''' Opens the selected line's card on the card form, for editing ("D") or viewing ("I"), with
    ''' the line's transaction type.
    ''' </summary>
    Private Sub Kart_Ac(ByVal DI As String)
        Dim KID As Long = 0
        Try
            KID = XGrid2.X_NULN(XGrid2.X_Secili_Satir, "KID")
        Catch ex As Exception
            KID = 0
        End Try
        If KID = 0 Then MKUTU("Satır seçilmemiş.", "T", "Uyarı") : Exit Sub
        Dim FRM As New CEKSENKART
        FRM.ISTUR = XGrid2.X_NULN(XGrid2.X_Secili_Satir, "a_isturid")
        FRM.KRTID = KID
        FRM.BRD_D_I = DI
        FRM.XISLEM = If(DI = "D", "DUZELT", "INCELE")
        FRM.ShowDialog()
        FRM.Dispose()
        Dim ID As Long = Val(KKON.Tag & "")
        ' A saved slip reads its lines again; the lines of a new slip keep what was chosen.
        If ID <> 0 Then Satirlar_Yukle(ID)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Kart_Ac("D")
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Kart_Ac("I")
    End Sub

    Private Sub XGrid2_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles XGrid2.XGrid_DoubleClick
        Kart_Ac("I")
    End Sub

    ''' <summary>
    ''' Sıralı Evrak Kopyala: the chosen line's new card is copied TN_ADET times, each due TN_PERYOT months (Ay) or days (Gün)
    ''' after the one before, with the next portfolio and serial numbers; the copies join the lines and Kaydet writes them.
    ''' </summary>
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        ' Nothing happens when no line is selected or the selection lies outside the table.
        If Satirlar Is Nothing OrElse XGrid2.X_Secili_Satir < 0 OrElse XGrid2.X_Secili_Satir >= Satirlar.Rows.Count Then Exit Sub
        If B_ONAY.Text = XL_ONAYIPTAL Then MKUTU("Onaylı bordro değiştirilemez.", "T", "Uyarı") : Exit Sub
        Dim R As DataRow = Satirlar.Rows(XGrid2.X_Secili_Satir)
        Dim ISTUR As Long = Deg(R, "a_isturid")
        ' Only the card-creating transaction types can be copied.
        If Array.IndexOf(New Long() {1, 2, 3, 4, 37, 38, 39, 40}, ISTUR) < 0 Then MKUTU("Yalnız yeni girilen evrak kopyalanır.", "T", "Uyarı") : Exit Sub
        If TN_ADET.L_Deger <= 0 Or TN_PERYOT.L_Deger <= 0 Then MKUTU("Adet ve peryot girilmemiş.", "T", "Uyarı") : Exit Sub
        Dim KID As Long = Deg(R, "KID")
        ' Every column of the source card except a_id is copied by INSERT ... SELECT. Only the
        ' numbers and the due date are overwritten afterwards.
        Dim K As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM " & KUL.tper & "cskart WHERE a_id = @ID", "@ID", KID)
        If K.Rows.Count = 0 OrElse IsDBNull(K.Rows(0)("a_vadetar")) Then Exit Sub
        Dim Vade As Date = CDate(K.Rows(0)("a_vadetar"))
        Dim PNO As String = NULA(K, 0, "a_portno"), SERI As String = NULA(K, 0, "a_serino")
        Dim Kolonlar As New List(Of String)
        For Each C As DataColumn In K.Columns
            If C.ColumnName <> "a_id" Then Kolonlar.Add(C.ColumnName)
        Next
        For i As Integer = 1 To TN_ADET.L_Deger
            ' Each copy steps from the previous copy's due date; RadioButton1 means days,
            ' otherwise months. Stepping by months drifts at a month end: 31 January, then 28
            ' February, then 28 March in a non-leap year.
            Vade = If(RadioButton1.Checked, Vade.AddDays(TN_PERYOT.L_Deger), Vade.AddMonths(TN_PERYOT.L_Deger))
            PNO = Kod_URET_2005(B_SQL, PNO, KUL.tper & "cskart", "a_portno")
            ' An empty serial number stays empty on every copy.
            If SERI <> "" Then SERI = Kod_URET_2005(B_SQL, SERI, KUL.tper & "cskart", "a_serino")
            ' SCOPE_IDENTITY in the same batch returns the new card's id. An id of 0 stops the
            ' remaining copies, and the copies already made stay as lines.
            Dim YID As Long = NULN(SqlServer.Veritabani.Tablo(B_SQL, "INSERT INTO " & KUL.tper & "cskart (" & String.Join(", ", Kolonlar) & ") SELECT " & String.Join(", ", Kolonlar) &
                " FROM " & KUL.tper & "cskart WHERE a_id = @ID SELECT SCOPE_IDENTITY() AS DEGER", "@ID", KID), 0, "DEGER")
            If YID = 0 Then MKUTU("Kayıt Açılamadı.", "T", "Hata") : Exit For
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "cskart SET a_portno = @PNO, a_serino = @SERI, a_vadetar = @VADE WHERE a_id = @ID",
                "@PNO", PNO, "@SERI", SERI, "@VADE", Vade, "@ID", YID)
            ' Each copy already exists as a card, but its line is unsaved (a_id 0) until Kaydet
            ' writes it.
            Satirlar.Rows.Add(0, YID, Val(KKON.Tag & ""), ISTUR, 0, R("a_ack"), PNO, SERI, R("BORCLU"), Vade, R("BANKA"), Deg(R, "TUTAR"))
        Next
        Toplam_Bul()
    End Sub

    ''' <summary>Sil: the chosen line; a saved line is taken off the slip with its records at once.</summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If Satirlar Is Nothing OrElse XGrid2.X_Secili_Satir < 0 OrElse XGrid2.X_Secili_Satir >= Satirlar.Rows.Count Then Exit Sub
        If B_ONAY.Text = XL_ONAYIPTAL Then MKUTU("Onaylı bordro değiştirilemez.", "T", "Uyarı") : Exit Sub
        If MKUTU("Satırı Silmek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        Dim R As DataRow = Satirlar.Rows(XGrid2.X_Secili_Satir)
        ' A saved line is removed from the database at once and the header total is rewritten. An
        ' unsaved line is only dropped from the table.
        If Deg(R, "a_id") <> 0 Then
            Satir_Sil(Deg(R, "a_id"))
            Bordro_Toplam_Yaz(Val(KKON.Tag & ""))
        End If
        Satirlar.Rows.Remove(R)
        Toplam_Bul()
    End Sub

    ''' <summary>
    ''' Writes a line of slip MasId: csbdet, the status record (csislem) with the customer's account
    ''' entry, and the card's status and customer.
    ''' </summary>
    Private Sub Satir_Yaz(ByVal MasId As Long, ByVal R As DataRow, ByVal CID As Long, ByVal NgcTur As Long)
        ' R must carry KID, a_isturid and TUTAR as filled by Satirlar_Yukle or by the Add
        ' handlers.
        Dim KID As Long = Deg(R, "KID"), ISTUR As Long = Deg(R, "a_isturid"), Tutar As Double = Deg(R, "TUTAR")
        ' The new detail id comes back through SCOPE_IDENTITY in the same batch.
        Dim DetId As Long = NULN(SqlServer.Veritabani.Tablo(B_SQL, "INSERT INTO " & KUL.tper & "csbdet (a_key, a_masid, a_kartid, a_isturid, a_masmer, a_masyer) VALUES (N'', @MAS, @KART, @ISTUR, 0, 0) SELECT SCOPE_IDENTITY() AS DEGER",
            "@MAS", MasId, "@KART", KID, "@ISTUR", ISTUR), 0, "DEGER")
        Dim ISL As New CS_Brd
        Dim IslemId As Long = ISL.Durum_Islem_Ekle(MasId, DetId, KID, ISTUR, "", 0, "H")
        Dim NgcId As Long = 0
        ' When the slip has no customer, no account entry is made, and the status record keeps
        ' type 0 and id 0.
        If CID <> 0 Then
            Dim TERS As New TERS_ISLEM
            TERS.T03_T_ID = CID
            TERS.T05_BELGE_NO = Trim(TM_KOD.Metin.Text)
            TERS.T06_REF_ID = CID
            TERS.T07_TARIH = TB_ISTAR.TextBox1.Text
            TERS.T08_ACK = (R("PNOSU") & "") & " Portföy Nolu " & Trim(TM_KOD.Metin.Text) & " Bordro Nolu " & FTUR.Text
            TERS.T09_MEBLA = Tutar
            TERS.T10_YER = "CEKSEN"
            TERS.T11_YER_ID = MasId
            TERS.T12_YER_TUR = Val(FTUR.Tag & "")
            If Not IsDBNull(R("VTAR")) Then TERS.T14_VTARIH = CDate(R("VTAR")).ToString("dd.MM.yyyy")
            TERS.T18_SUBE_ID = Val(CmbSube.SelectedValue & "")
            ' Only a successful CARI_EKLE keeps the entry id and updates the balance: 23 adds to
            ' the credit side ("A+") and 24 to the debit side ("B+").
            If TERS.CARI_EKLE(NgcTur) Then
                NgcId = TERS.T00_TERS_ID
                BG.cari_guncelle(CID, Tutar, If(NgcTur = 23, "A+", "B+"))
            End If
        End If
        ' Type 0 is stored when no entry was made, and Satir_Sil reads type 0 as nothing to
        ' reverse.
        SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "csislem SET a_ngc_tur = @NT, a_ngc_id = @NI WHERE a_id = @ID", "@NT", If(NgcId = 0, 0, NgcTur), "@NI", NgcId, "@ID", IslemId)
        SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "csbdet SET a_islemid = @ISL WHERE a_id = @ID", "@ISL", IslemId, "@ID", DetId)
        ' The card's customer is set only if it had none, so a card picked from the portfolio
        ' keeps its first customer.
        If CID <> 0 Then SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "cskart SET a_cid = @CID WHERE a_id = @ID AND COALESCE(a_cid, 0) = 0", "@CID", CID, "@ID", KID)
        ' An item given to the bank for collection or as collateral (status 5, 6) keeps the bank (a_tahtembanka), where the bank card lists it.
        SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "cskart SET a_tahtembanka = @BID WHERE a_id = @ID AND a_durum IN (5, 6)", "@BID", CLng(Val(TB_BID.Tag & "")), "@ID", KID)
    End Sub

    ''' <summary>
    ''' Takes a saved line off its slip: the customer's account entry (balance given back), the status
    ''' record, the line; the card goes back to its status before, or is removed when this slip made it.
    ''' </summary>
    Private Sub Satir_Sil(ByVal DetId As Long)
        ' Entries are matched on both a_tur and a_id, because the account entries are told apart
        ' by their type as well as their id.
        Dim D As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT d.a_kartid, d.a_islemid, i.a_ngc_tur, i.a_ngc_id, n.a_cari_id, n.a_mebla FROM " & KUL.tper & "csbdet d" &
            " LEFT OUTER JOIN " & KUL.tper & "csislem i ON d.a_islemid = i.a_id LEFT OUTER JOIN " & KUL.tper & "nakitgc n ON n.a_tur = i.a_ngc_tur AND n.a_id = i.a_ngc_id" &
            " WHERE d.a_id = @ID", "@ID", DetId)
        ' An unknown line id does nothing.
        If D.Rows.Count = 0 Then Exit Sub
        Dim KID As Long = NULN(D, 0, "a_kartid"), NgcTur As Long = NULN(D, 0, "a_ngc_tur")
        If NgcTur <> 0 Then
            Dim TERS As New TERS_ISLEM
            TERS.ISLEM_SIL(NgcTur, NULN(D, 0, "a_ngc_id"))
            ' The balance is reversed with the amount stored on the entry, not the card's current
            ' amount.
            BG.cari_guncelle(NULN(D, 0, "a_cari_id"), NULD(D, 0, "a_mebla"), If(NgcTur = 23, "A-", "B-"))
        End If
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "csislem WHERE a_id = @ID", "@ID", NULN(D, 0, "a_islemid"))
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "csbdet WHERE a_id = @ID", "@ID", DetId)
        ' Once this line's status record is gone, the newest remaining record for the card gives
        ' the status it goes back to. If none remains, the card existed only through this line and
        ' is deleted.
        Dim Onceki As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_durum FROM " & KUL.tper & "csislem WHERE a_kartid = @ID ORDER BY a_id DESC", "@ID", KID)
        If Onceki.Rows.Count = 0 Then
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "cskart WHERE a_id = @ID", "@ID", KID)
        Else
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "cskart SET a_durum = @D WHERE a_id = @ID", "@D", NULN(Onceki, 0, "a_durum"), "@ID", KID)
        End If
    End Sub

    Private Sub Bordro_Toplam_Yaz(ByVal ID As Long)
        ' The header total is the sum of the amounts on the cards of its lines. A slip with no
        ' lines gets 0 through COALESCE.
        SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "csbmas SET a_tutar = (SELECT COALESCE(SUM(k.a_tutar), 0) FROM " & KUL.tper & "csbdet d INNER JOIN " & KUL.tper & "cskart k ON d.a_kartid = k.a_id WHERE d.a_masid = @ID) WHERE a_id = @ID", "@ID", ID)
    End Sub

    ''' <summary>
    ''' DBNull reads as 0, so the empty columns of unsaved rows count as zero.
    ''' </summary>
    Private Shared Function Deg(ByVal R As DataRow, ByVal Kolon As String) As Double
        If IsDBNull(R(Kolon)) Then Return 0
        Return CDbl(R(Kolon))
    End Function

    ' ---- the slip ----

    Private Sub B_KAYDET_Click(sender As Object, e As EventArgs) Handles B_KAYDET.Click
        Dim Tur As Long = Val(FTUR.Tag & "")
        If Tur = 0 Then MKUTU("Bordro türü seçilmemiş.", "T", "Uyarı") : Exit Sub
        ' A confirmed slip must have its confirmation cancelled before it can be saved again.
        If B_ONAY.Text = XL_ONAYIPTAL Then MKUTU("Onaylı bordro değiştirilemez.", "T", "Uyarı") : Exit Sub
        If Trim(TM_KOD.Metin.Text) = "" Then MKUTU("Bordro nosu girilmemiş.", "T", "Uyarı") : TM_KOD.Focus() : Exit Sub
        If Not IsDate(TB_ISTAR.TextBox1.Text) Then MKUTU("Bordro tarihi hatalı.", "T", "Uyarı") : TB_ISTAR.Focus() : Exit Sub
        If Satirlar.Rows.Count = 0 Then MKUTU("Bordroya satır eklenmemiş.", "T", "Uyarı") : Exit Sub
        Dim CID As Long = Val(TB_CID.Tag & ""), BID As Long = Val(TB_BID.Tag & "")
        Dim ID As Long = Val(KKON.Tag & "")
        ' The number must be unique among the other slips. A new slip has ID 0, so it is compared
        ' against all of them.
        If SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & KUL.tper & "csbmas WHERE a_kod = @KOD AND a_id <> @ID", "@KOD", Trim(TM_KOD.Metin.Text), "@ID", ID).Rows.Count <> 0 Then
            MKUTU("Bordro Nosu Başka Bir Kayıtta Kullanılmış.", "T", "Uyarı") : TM_KOD.Focus() : Exit Sub
        End If
        Dim Tarih As Date = CDate(TB_ISTAR.TextBox1.Text)
        If ID = 0 Then
            ' A new header is inserted with fixed defaults only. The UPDATE below writes the
            ' remaining fields for both new and existing slips.
            ID = NULN(SqlServer.Veritabani.Tablo(B_SQL, "INSERT INTO " & KUL.tper & "csbmas (a_key, a_tur, a_kesin, a_devir, a_bloke, a_muhent, a_muhtur, a_muhid, a_cuser, a_cdate)" &
                " VALUES (N'', @TUR, 0, N'H', 0, 0, 0, 0, @USER, @NOW) SELECT SCOPE_IDENTITY() AS DEGER", "@TUR", Tur, "@USER", CLng(Val(KUL.KOD)), "@NOW", Now), 0, "DEGER")
            If ID = 0 Then MKUTU("Kayıt Açılamadı.", "T", "Hata") : Exit Sub
        End If
        SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "csbmas SET a_kod = @KOD, a_aciklama = @ACK, a_tarih = @TAR, a_istar = @TAR, a_cid = @CID, a_bid = @BID, a_subeid = @SUBE, a_muser = @USER, a_mdate = @NOW WHERE a_id = @ID",
            "@KOD", Trim(TM_KOD.Metin.Text), "@ACK", Trim(TM_ADI.Metin.Text), "@TAR", Tarih, "@CID", CID, "@BID", BID, "@SUBE", CLng(Val(CmbSube.SelectedValue & "")),
            "@USER", CLng(Val(KUL.KOD)), "@NOW", Now, "@ID", ID)
        ' The slip's type says the direction: one that takes items in (a_gc G) credits the customer (23), one that gives them out debits him (24).
        Dim NgcTur As Long = If(NULA(SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_gc FROM " & KUL.tper & "maxid WHERE a_id = @ID", "@ID", Tur), 0, "a_gc") = "C", 24, 23)
        For Each R As DataRow In Satirlar.Rows
            ' Only unsaved rows are written, so saving again does not write a line twice. Lines
            ' saved earlier keep their entries even if the header's customer has changed.
            If Deg(R, "a_id") = 0 Then Satir_Yaz(ID, R, CID, NgcTur)
        Next
        Bordro_Toplam_Yaz(ID)
        KKON.Text = "ESKİ KAYIT" : KKON.ForeColor = Color.Red : KKON.Tag = ID
        ' Reloading gives the new lines their ids, so later saves skip them and line deletion can
        ' reverse them.
        Satirlar_Yukle(ID)
        MKUTU("Kayıt Tamamlandı.", "T", "Bilgi")
    End Sub

    Private Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        Dim ID As Long = 0
        Try
            ID = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            ID = 0
        End Try
        If ID = 0 Then MKUTU("Silinecek kayıt seçilmemiş.", "T", "Uyarı") : Exit Sub
        ' A confirmed slip cannot be deleted.
        If XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_kesin") <> 0 Then MKUTU("Onaylı bordro silinemez.", "T", "Uyarı") : Exit Sub
        If MKUTU("Bordroyu Silmek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        ' Lines are removed newest first, and each one goes through Satir_Sil, so every card's
        ' status steps back and every account entry is reversed before the header is deleted.
        Dim D As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & KUL.tper & "csbdet WHERE a_masid = @ID ORDER BY a_id DESC", "@ID", ID)
        For i As Integer = 0 To D.Rows.Count - 1
            Satir_Sil(NULN(D, i, "a_id"))
        Next
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "csbmas WHERE a_id = @ID", "@ID", ID)
        B_BUL_Click(sender, e)
    End Sub

    ''' <summary>Onayla / Onay İptal: a confirmed slip (a_kesin 1) takes no more changes.</summary>
    Private Sub B_ONAY_Click(sender As Object, e As EventArgs) Handles B_ONAY.Click
        Dim ID As Long = Val(KKON.Tag & "")
        If ID = 0 Then MKUTU("Önce bordroyu kaydediniz.", "T", "Uyarı") : Exit Sub
        ' onaylauyar is True when the button currently offers to confirm, so the click toggles the
        ' current state.
        onaylauyar = (B_ONAY.Text = XL_ONAYLA)
        ' Only a_kesin changes; lines and account entries are untouched.
        SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "csbmas SET a_kesin = @K WHERE a_id = @ID", "@K", If(onaylauyar, 1, 0), "@ID", ID)
        B_ONAY.Text = If(onaylauyar, XL_ONAYIPTAL, XL_ONAYLA)
    End Sub

    ''' <summary>Yedekle: the open slip with its cards is copied into the firm's backup period, as the card form copies its slips.</summary>
    Private Sub B_EXT_YEDEKLE_Click(sender As Object, e As EventArgs) Handles B_EXT_YEDEKLE.Click
        If Val(KKON.Tag & "") = 0 Then MKUTU("Önce bordroyu kaydediniz.", "T", "Uyarı") : Exit Sub
        ' Without a backup connection for the company, nothing is copied.
        If KUL.Y_SQL = "" Then SORU("Uyarı", "Bu şirket için yedekleme tanımlaması yapılmamış.", "T") : Exit Sub
        Dim CSBORDRO As New transfer.XCSBordro_Kopyala()
        CSBORDRO.KB_SQL = B_SQL
        CSBORDRO.HB_SQL = KUL.Y_SQL
        CSBORDRO.Init()
        CSBORDRO.DEVIR = "H"
        CSBORDRO.Kopyala_Bordro(Val(KKON.Tag & ""))
        ' The message counts 1 when zet_Islem is True and 0 otherwise.
        SORU("Bilgi", "Toplam " & If(CSBORDRO.zet_Islem, 1, 0) & " Adet Bordro Yedeklendi.", "T")
    End Sub

    ''' <summary>Sıralı Yazdır: açık bordronun satırları vade sırasıyla bordro türünün raporunda (r_ceksenbrd_TÜR.frx).</summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' An unsaved slip cannot be printed.
        If Val(KKON.Tag & "") = 0 Then MKUTU("Henüz Kaydedilmemiş Kayıt Yazdırılamaz.", "T", "Uyarı") : Exit Sub
        Dim VERI As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT m.a_kod, m.a_istar, m.a_aciklama, c.a_kod AS c_kod, c.a_adi AS c_adi, k.a_portno, k.a_serino, k.a_borclu, k.a_vadetar," &
            " k.a_banka, k.a_tutar FROM " & KUL.tper & "csbdet d INNER JOIN " & KUL.tper & "csbmas m ON d.a_masid = m.a_id INNER JOIN " & KUL.tper & "cskart k ON d.a_kartid = k.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "cari c ON m.a_cid = c.a_id WHERE d.a_masid = @ID ORDER BY k.a_vadetar, k.a_portno", "@ID", Val(KKON.Tag & ""))
        VERI.TableName = "VERI"
        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        ' Each slip type has its own report file: type 100 uses r_ceksenbrd_100.frx.
        FR.R_DOSYA = "r_ceksenbrd_" & Val(FTUR.Tag & "") & ".frx"
        FR.R_VERI = VERI
        FR.R_SQL = ""
        ' The report opens without blocking, as a child window of the main form.
        FR.MdiParent = F_ANA
        FR.Show()
    End Sub
End Class
