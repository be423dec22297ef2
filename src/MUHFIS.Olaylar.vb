Imports eyaz.eyazdll4
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The handlers of the accounting voucher: the list's buttons and menu (new, edit, view, copy,
''' check), the voucher's save, the group pickers, the VAT panel (GroupBox3) and the lines' menu
''' (F6 to F9 as the grid's keys do).
''' </summary>
Partial Public Class MUHFIS

    '---------------------------------------------------------------- the list
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The group level picked here fills the group filter; nothing is ticked, so an empty pick lists every voucher.
        If ComboBox1.SelectedIndex < 0 Then Exit Sub
        CbM_Grup.X_Temizle()
        CbM_Grup.Ekle_Data(SQL_TABLO("SELECT a_id, a_adi FROM " & KUL.tfrm & "muhfisgrup0" & (ComboBox1.SelectedIndex + 1) & " ORDER BY a_adi", "T", False, False, False), "a_id", "a_adi", False)
    End Sub

    Private Sub ComboBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox3.KeyPress
        If e.KeyChar = Chr(13) Then
            Button2.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub DGV1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles DGV1.XGrid_DoubleClick
        Button4_Click(sender, e)
    End Sub

    ''' <summary>Enter opens the chosen voucher, Insert starts a new one, Delete deletes the chosen ones.</summary>
    Private Sub DGV1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.XGrid_KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Button4_Click(sender, e)
            Case Keys.Insert
                Button3_Click(sender, e)
            Case Keys.Delete
                Button5_Click(sender, e)
        End Select
    End Sub

    ''' <summary>A voucher that Fiş Kontrol found faulty shows in red.</summary>
    Private Sub DGV1_XGrid_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles DGV1.XGrid_RowCellStyle
        If Trim(NULA(DGV1, e.RowHandle, "a_kontrol")) <> "" AndAlso Trim(NULA(DGV1, e.RowHandle, "a_kontrol")) <> "Tamam" Then
            e.Appearance.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>İncele: the chosen voucher opens read only.</summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click, MenuItem35.Click
        belge_duzelt()
        If KKON.Text <> X_ESKI_KAYIT Then Exit Sub
        Button7.Enabled = False
        BFis_Kaydet.Enabled = False
        Button10.Enabled = False
        TextBox7.ReadOnly = True
        XGrid1.GridView1.OptionsBehavior.Editable = False
    End Sub

    ''' <summary>A voucher opened for viewing gives the approval button back when it is left or another is opened.</summary>
    Private Sub Inceleme_Bitir(sender As Object, e As EventArgs) Handles Button3.Click, Button4.Click, Button8.Click
        BFis_Kaydet.Enabled = True
    End Sub

    Private Sub MenuItem33_Click(sender As Object, e As EventArgs) Handles MenuItem33.Click
        Button3.PerformClick()
    End Sub

    Private Sub MenuItem34_Click(sender As Object, e As EventArgs) Handles MenuItem34.Click
        Button4.PerformClick()
    End Sub

    Private Sub MenuItem3_Click(sender As Object, e As EventArgs) Handles MenuItem3.Click
        Button24_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Fiş Kontrol: each listed voucher's lines are read again; the Kontrol column tells whether
    ''' debit and credit balance, whether a line has no account and whether the header totals match.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim i As Integer
        Dim DT As DataTable
        Dim SONUC As String
        If DGV1.Rows.Count <= 0 Then Exit Sub
        FARE(Me, 1)
        For i = 0 To DGV1.Rows.Count - 1
            DT = SqlServer.Veritabani.Tablo(B_SQL, "SELECT COUNT(*) AS adet, SUM(a_borc) AS borc, SUM(a_alacak) AS alacak," &
                " SUM(CASE WHEN a_kod = 0 THEN 1 ELSE 0 END) AS bos FROM " & KUL.tper & "muhdet WHERE a_tur = @TUR AND a_id = @ID",
                "@TUR", NULN(DGV1, i, "a_tur"), "@ID", NULN(DGV1, i, "a_id"))
            SONUC = "Tamam"
            If NULN(DT, 0, "adet") = 0 Then
                SONUC = "Satırsız"
            ElseIf NULN(DT, 0, "bos") <> 0 Then
                SONUC = "Boş Satır"
            ElseIf Math.Round(NULD(DT, 0, "borc"), 2) <> Math.Round(NULD(DT, 0, "alacak"), 2) Then
                SONUC = "Dengesiz"
            ElseIf Math.Round(NULD(DT, 0, "borc"), 2) <> Math.Round(NULD(DGV1, i, "a_borc"), 2) Or Math.Round(NULD(DT, 0, "alacak"), 2) <> Math.Round(NULD(DGV1, i, "a_alacak"), 2) Then
                SONUC = "Toplam Farklı"
            End If
            DGV1.GridView1.SetRowCellValue(i, "a_kontrol", SONUC)
        Next
        FARE(Me, 0)
    End Sub

    '---------------------------------------------------------------- the voucher
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        belge_kaydet(0)
        TextBox7.Focus()
    End Sub

    Private Sub TextBox5_LostFocus(sender As Object, e As EventArgs) Handles TextBox5.LostFocus
        TextBox5.Text = tarih_mi(TextBox5)
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        ' Notes are kept against K_ID, so an unsaved voucher cannot take them.
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belgeye Eknot girilemez. Önce belgeyi kaydedin.", "T")
            Exit Sub
        End If
        Dim E_NOT As New EK_NOTLAR
        E_NOT.TextBox7.Text = TextBox7.Text
        E_NOT.TextBox7.Tag = K_ID.Text
        E_NOT.FTUR.Text = FTUR.Text
        E_NOT.FTUR.Tag = FTUR.Tag
        E_NOT.not_oku()
        E_NOT.ShowDialog()
        TextBox9.Focus()
    End Sub

    Private Sub LinkLabel5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        INFO_GORSER(KUL.tper & "muhmas", "H", Val(FTUR.Tag), Val(K_ID.Text))
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        YARDIM_CAGIR("MUHFIS.html")
    End Sub

    ''' <summary>The group pickers beside Grup 1 to 4: the group definitions open (MUH_FIS_GRP) and the picked one is kept in the box's Tag.</summary>
    Private Sub Grup_Sec(ByVal Sira As Integer, ByVal Kutu As TextBox)
        If Button7.Enabled = False Then Exit Sub
        Dim F As New MUH_FIS_GRP
        F.GelenForm = KUL.tfrm & "muhfisgrup0" & Sira
        F.ShowDialog()
        If F.Tag = "1" AndAlso F.DGV1.Rows.Count > 0 Then
            Kutu.Tag = F.DGV1.X_NULN(F.DGV1.Sec_Sat, "a_id")
            Kutu.Text = F.DGV1.X_NULA(F.DGV1.Sec_Sat, "a_adi")
        End If
        F.Dispose()
    End Sub

    Private Sub SimpleButton6_Click(sender As Object, e As EventArgs) Handles SimpleButton6.Click
        Grup_Sec(1, Txt_Grp1)
    End Sub

    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        Grup_Sec(2, Txt_Grp2)
    End Sub

    Private Sub SimpleButton8_Click(sender As Object, e As EventArgs) Handles SimpleButton8.Click
        Grup_Sec(3, Txt_Grp3)
    End Sub

    Private Sub SimpleButton7_Click(sender As Object, e As EventArgs) Handles SimpleButton7.Click
        Grup_Sec(4, Txt_Grp4)
    End Sub

    '---------------------------------------------------------------- the lines
    Private Sub XGrid1_XGrid_RowCellClick(sender As Object, e As RowCellClickEventArgs) Handles XGrid1.XGrid_RowCellClick
        If e.Button = MouseButtons.Right Then CMS_1.Show(XGrid1, New Point(e.X, e.Y))
    End Sub

    ''' <summary>The button in the account cell opens the chart of accounts, as F3 does.</summary>
    Private Sub XGrid1_XGrid_But_Click(sender As Object, e As EventArgs) Handles XGrid1.XGrid_But_Click
        XGrid1_XGrid_KeyDown(sender, New KeyEventArgs(Keys.F3))
    End Sub

    Private Sub F6BorçAlacakEşitleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles F6BorçAlacakEşitleToolStripMenuItem.Click
        BA_ESITLE()
    End Sub

    Private Sub F8AçıklamaKopyalaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles F8AçıklamaKopyalaToolStripMenuItem.Click
        ACK_KOPYALA()
    End Sub

    Private Sub F9AçıklamaYapıştırToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles F9AçıklamaYapıştırToolStripMenuItem.Click
        ACK_YAPISTIR()
    End Sub

    ''' <summary>[F7] KDV: the VAT panel lists the VAT definitions; KDV Ayır / KDV Çıkar put the chosen one's line under the focused line.</summary>
    Private Sub F7KDVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles F7KDVToolStripMenuItem.Click
        If Button7.Enabled = False Then Exit Sub
        Dim DT As DataTable = SQL_TABLO("SELECT a_kod, a_kod + N' ' + a_adi AS a_adi FROM " & KUL.tfrm & "muhkdv WHERE a_gecerli = N'E' ORDER BY a_kod", "T", False, False, False)
        ListBox1.DataSource = DT
        ListBox1.DisplayMember = "a_adi"
        ListBox1.ValueMember = "a_kod"
        GroupBox3.Visible = True
        GroupBox3.BringToFront()
        ListBox1.Focus()
    End Sub

    Private Function Secili_Kdv() As String
        If ListBox1.SelectedValue Is Nothing Then Return ""
        Return ListBox1.SelectedValue.ToString
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        KDV_ISLE(Secili_Kdv(), "D")
        GroupBox3.Visible = False
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        KDV_ISLE(Secili_Kdv(), "H")
        GroupBox3.Visible = False
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        GroupBox3.Visible = False
        XGrid1.Focus()
    End Sub

    ''' <summary>
    ''' Entegrasyonu İptal Et: the chosen vouchers that the integration made are taken back as the
    ''' integration screen does (MUH_ENTEGRE): the trial balance rows and the account balances of a
    ''' posted one, its lines, header and notes go, and its source documents are freed to be posted
    ''' again. A voucher made by a multi-purpose transfer voucher stays.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Dim P As String = KUL.tper
        If DGV1.Rows.Count <= 0 Then Exit Sub
        If Kayit_Silebilirmi(Me) = False Then Exit Sub
        If MKUTU("Seçilen Fişlerin Muhasebe Entegrasyonu İptal Edilecektir." & vbCrLf & "Devam Etmek İstiyormusunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        FARE(Me, 1)
        For i As Integer = 0 To DGV1.Rows.Count - 1
            If Not DGV1.GridView1.IsRowSelected(i) Then Continue For
            Dim TUR As Long = NULN(DGV1, i, "a_tur"), ID As Long = NULN(DGV1, i, "a_id")
            If SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & KUL.tfrm & "cvirmanmas WHERE a_muhtur = @TUR AND a_muhid = @ID", "@TUR", TUR, "@ID", ID).Rows.Count <> 0 Then Continue For
            If Belge_Kilitli_mi("MUHFIS", TUR, ID, 0) Then Continue For
            Dim MAS As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_kesin FROM " & P & "muhmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
            If MAS.Rows.Count = 0 Then Continue For
            If NULN(MAS, 0, "a_kesin") <> 0 Then
                Dim DET As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT h.a_kod AS skod, d.a_borc AS sborc, d.a_alacak AS salacak FROM " & P & "muhdet d" &
                    " LEFT OUTER JOIN " & KUL.tfrm & "muhpln h ON d.a_kod = h.a_id WHERE d.a_tur = @TUR AND d.a_id = @ID", "@TUR", TUR, "@ID", ID)
                For Each T As String In {"mizmas", "mizdet"}
                    SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & P & T & " WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
                Next
                For k As Integer = 0 To DET.Rows.Count - 1
                    HPS.F_HP_bakiye_sil(NULA(DET, k, "skod"), NULD(DET, k, "sborc"), NULD(DET, k, "salacak"))
                Next
            End If
            For Each T As String In {"muhdet", "muhmas", "nots"}
                SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & P & T & " WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
            Next
            EntegreEvrakDuzelt(CInt(TUR), ID)
        Next
        FARE(Me, 0)
        MKUTU("Secilen Evrakların Muhasebe Entegrasyonu İptal Edildi", "T", "Bilgi")
        Button2_Click(sender, e)
    End Sub

    '---------------------------------------------------------------- printing and reports
    ''' <summary>The chosen vouchers of the list (a_tur, a_id), in the list's order.</summary>
    Private Function Secili_Fisler() As List(Of Long())
        Dim L As New List(Of Long())
        For i As Integer = 0 To DGV1.Rows.Count - 1
            If DGV1.GridView1.IsRowSelected(i) Then L.Add({NULN(DGV1, i, "a_tur"), NULN(DGV1, i, "a_id")})
        Next
        Return L
    End Function

    ''' <summary>Fişleri Yazdır: each chosen voucher goes to its printed form (sinifmatbu), as the documents print their vouchers.</summary>
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Dim MT As New sinifmatbu
        For Each F As Long() In Secili_Fisler()
            MT.YAZDIR(F(0), F(1), "yaz.bat")
        Next
    End Sub

    ''' <summary>Yazdır: the open voucher goes to its printed form.</summary>
    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        If Val(K_ID.Text) = 0 Then Exit Sub
        Dim MT As New sinifmatbu
        MT.YAZDIR(Val(FTUR.Tag), Val(K_ID.Text), "yaz.bat")
    End Sub

    ''' <summary>The lines of the given vouchers with their accounts, for the report viewer.</summary>
    Private Function Fis_Satirlari(ByVal Fisler As List(Of Long())) As DataTable
        Dim DT As New DataTable("VERI")
        For Each F As Long() In Fisler
            DT.Merge(SqlServer.Veritabani.Tablo(B_SQL, "SELECT m.a_tur, m.a_id, m.a_kod AS a_islemno, m.a_tarih, m.a_ack AS a_fisack, d.a_sirano AS sirano, h.a_kod AS skod, h.a_adi AS sadi," &
                " d.a_ack AS sack, d.a_bno AS sbno, d.a_btarih AS starih, d.a_borc AS sborc, d.a_alacak AS salacak FROM " & KUL.tper & "muhmas m INNER JOIN " & KUL.tper & "muhdet d ON d.a_tur = m.a_tur AND d.a_id = m.a_id" &
                " LEFT OUTER JOIN " & KUL.tfrm & "muhpln h ON d.a_kod = h.a_id WHERE m.a_tur = @TUR AND m.a_id = @ID ORDER BY d.a_sirano", "@TUR", F(0), "@ID", F(1)))
        Next
        Return DT
    End Function

    Private Sub Rapor_Goster(ByVal DOSYA As String, ByVal VERI As DataTable)
        VERI.TableName = "VERI"
        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        FR.R_DOSYA = DOSYA
        FR.R_VERI = VERI
        FR.R_SQL = ""
        FR.MdiParent = genel.F_ANA
        FR.Show()
    End Sub

    ''' <summary>Grafik Yazdır: the open voucher's lines through the report viewer.</summary>
    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        If Val(K_ID.Text) = 0 Then Exit Sub
        Rapor_Goster("r_muhfis.frx", Fis_Satirlari(New List(Of Long()) From {New Long() {Val(FTUR.Tag), Val(K_ID.Text)}}))
    End Sub

    ''' <summary>
    ''' Fişleri Birleştir (list menu): the chosen vouchers of one type, none approved or in use, become the first of them: the
    ''' others' lines follow its lines, numbered on; the documents integrated into them (EntegreEvrakDuzelt's tables that the schema
    ''' holds) point at it; the emptied vouchers go as Sil removes them, and the first one's totals are summed again.
    ''' </summary>
    Private Sub MenuItem37_Click(sender As Object, e As EventArgs) Handles MenuItem37.Click
        Dim L As New List(Of Long())
        For Each F As Long() In Secili_Fisler()
            If Not L.Exists(Function(X) X(0) = F(0) AndAlso X(1) = F(1)) Then L.Add(F)
        Next
        If L.Count < 2 Then MKUTU("Birleştirilecek en az iki fiş seçiniz.", "T", "Uyarı") : Exit Sub
        Dim TUR As Long = L(0)(0), HEDEF As Long = L(0)(1)
        For Each F As Long() In L
            If F(0) <> TUR Then MKUTU("Yalnız aynı türdeki fişler birleştirilir.", "T", "Uyarı") : Exit Sub
            If NULN(SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_kesin FROM " & KUL.tper & "muhmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", F(1)), 0, "a_kesin") = 1 Then
                MKUTU("Onaylı fiş birleştirilemez.", "T", "Uyarı") : Exit Sub
            End If
            If Belge_Kilitli_mi("MUHFIS", TUR, F(1), 0) Then MKUTU("Başkası Tarafından Kullanılan Fiş Birleştirilemez.", "T", "Uyarı") : Exit Sub
        Next
        If MKUTU("Seçilen Fişler Birleştirilecektir." & vbCrLf & "Devam Etmek İstiyormusunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        Dim Baglar As New List(Of String()) From {New String() {KUL.tper & "stkhmas", "mf_tur", "mf_id"}, New String() {KUL.tper & "nakitgc", "mf_tur", "mf_id"},
            New String() {KUL.tper & "csbmas", "a_muhtur", "a_muhid"}, New String() {KUL.tper & "smm", "mf_tur", "mf_id"}, New String() {KUL.tper & "virmas", "mf_tur", "mf_id"},
            New String() {KUL.tper & "giderpus", "mf_tur", "mf_id"}}
        For i As Integer = 1 To L.Count - 1
            Dim ID As Long = L(i)(1)
            Dim SON As Long = NULN(SqlServer.Veritabani.Tablo(B_SQL, "SELECT COALESCE(MAX(a_sira), 0) AS son FROM " & KUL.tper & "muhdet WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", HEDEF), 0, "son")
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "muhdet SET a_id = @HEDEF, a_sira = a_sira + @SON, a_sirano = a_sirano + @SON WHERE a_tur = @TUR AND a_id = @ID",
                "@HEDEF", HEDEF, "@SON", SON, "@TUR", TUR, "@ID", ID)
            For Each B As String() In Baglar
                SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & B(0) & " SET " & B(2) & " = @HEDEF WHERE " & B(1) & " = @TUR AND " & B(2) & " = @ID", "@HEDEF", HEDEF, "@TUR", TUR, "@ID", ID)
            Next
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "muhmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "nots WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
        Next
        SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "muhmas SET a_borc = (SELECT COALESCE(SUM(a_borc), 0) FROM " & KUL.tper & "muhdet WHERE a_tur = @TUR AND a_id = @ID)," &
            " a_alacak = (SELECT COALESCE(SUM(a_alacak), 0) FROM " & KUL.tper & "muhdet WHERE a_tur = @TUR AND a_id = @ID) WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", HEDEF)
        Button2_Click(sender, e)
    End Sub

    ''' <summary>Grafik Yazdır (list menu): the focused voucher; Grafik Toplu Yazdır and Detaylı Rapor: every chosen one with its lines.</summary>
    Private Sub MenuItem2_Click(sender As Object, e As EventArgs) Handles MenuItem2.Click
        If DGV1.Rows.Count <= 0 Then Exit Sub
        Dim S As Integer = DGV1.X_Secili_Satir
        Rapor_Goster("r_muhfis.frx", Fis_Satirlari(New List(Of Long()) From {New Long() {NULN(DGV1, S, "a_tur"), NULN(DGV1, S, "a_id")}}))
    End Sub

    Private Sub MenuItem4_Click(sender As Object, e As EventArgs) Handles MenuItem4.Click, MenuItem5.Click, ToolStripMenuItem2.Click
        Dim L As List(Of Long()) = Secili_Fisler()
        If L.Count = 0 Then Exit Sub
        Rapor_Goster("r_muhfis.frx", Fis_Satirlari(L))
    End Sub

    ''' <summary>Rapor: the listed vouchers as the list shows them.</summary>
    Private Sub MenuItem36_Click(sender As Object, e As EventArgs) Handles MenuItem36.Click, ToolStripMenuItem1.Click
        Dim DT As DataTable = TryCast(DGV1.DataSource, DataTable)
        If DT Is Nothing Then Exit Sub
        Rapor_Goster("r_muhfisliste.frx", DT.Copy())
    End Sub

    ''' <summary>Rapor button: its menu (Rapor / Detaylı Rapor) under it.</summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        CMS1.Show(Button15, New Point(0, Button15.Height))
    End Sub

    ''' <summary>Muavin Raporu: the ledger of the line's account, as the account summary opens it.</summary>
    Private Sub MavinRaporuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MavinRaporuToolStripMenuItem.Click
        Dim HID As Long = NULN(XGrid1, XGrid1.X_Secili_Satir, "sid")
        If HID = 0 Then Exit Sub
        Dim fnew As New Rapor_Muavin
        fnew.Txt_kod.Text = VT_BILGI(KUL.tfrm + "muhpln", "a_id", "a_kod", HID)
        fnew.Txt_kod.Tag = HID
        fnew.LBL_Ad.Text = VT_BILGI(KUL.tfrm + "muhpln", "a_id", "a_adi", HID)
        fnew.ShowDialog()
    End Sub
End Class
