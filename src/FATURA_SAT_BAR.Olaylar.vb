Imports eyaz
Imports eyaz.eyazdll4

' The start of the barcode sales invoice: the form's load and its new-document
' set-up, as on the sales invoice it copies (FATURA_SAT: STOK_ISLEM_Load, yeni_belge) with
' this form's own defaults: a retail sales invoice (type 10 of maxid SCFAT), the user's warehouse
' (KUL.ID_DEPO, which EVRAK_EKLE writes) and the barcode box as the place of entry.
Partial Public Class FATURA_SAT_BAR

    Private Sub FATURA_SAT_BAR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = New Point(0, 0)
        If Parametre(-1, "059") = "" Then BASAMAK = 14 Else BASAMAK = Val(Parametre(-1, "059"))
        Grid1_Yukle()
        Grid2_Olustur()
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(Sozlukde_Bul("Barkod", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Stok Kodu", L_LISAN))
        ComboBox1.SelectedIndex = 0
        ' the print kinds Button23 tells apart, as the sales invoice lists them
        ComboBox13.Items.Clear()
        For Each Tur As String In {"Yazıcı", "Ekran", "Grafik", "Grafik Özel", "Kullanıcı Tanımlı", "Kare Barkod"}
            ComboBox13.Items.Add(Sozlukde_Bul(Tur, L_LISAN))
        Next
        ComboBox13.SelectedIndex = 0
        ' the invoice's currency and the print's "Döviz Türü", as the sales invoice fills both
        dov_doldur(ComboBox23)
        dov_doldur(ComboBox25)
        ' "S.Personel": the active staff after an empty choice, each a name in 200 places and its id (the lines read
        ' both), as the sales invoice fills its own.
        ComboBox14.Items.Clear()
        ComboBox14.Items.Add("")
        For Each P As DataRow In Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "personel WHERE a_statu = @STATU ORDER BY a_adi", "@STATU", XL_Aktif).Rows
            ComboBox14.Items.Add(Yasla(P("a_adi") & "", 200, "SOL") & P("a_id"))
        Next
        ComboBox14.SelectedIndex = 0
        FTUR.Tag = 10
        FTUR.Text = VT_BILGI(KUL.tper & "maxid", "a_id", "a_adi", 10)
        Lisan_Yukle("T-SET", Me)
        Hizli_Islemler_Doldur()
        yeni_belge()
    End Sub

    ''' <summary>Empties the screen for a new invoice: today's date, the next process number, no customer and no lines.</summary>
    Sub yeni_belge()
        If KKON.Text <> X_YENI_KAYIT Then Belge_Ac("FATURA", Val(FTUR.Tag), Val(K_ID.Text), 0)
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        K_ID.Text = ""
        K_ID.Tag = ""
        TextBox5.Text = DateTime.Now.ToShortDateString
        TextBox7.Text = ""
        TextBox7.Tag = ""
        TextBox9.Text = ""
        TextBox19.Text = ""
        TextBox19.Tag = ""
        Label27.Text = ""
        TextBox15.Text = "" : TextBox16.Text = "" : TextBox17.Text = "" : TextBox18.Text = "" : TextBox21.Text = ""
        Label5.Text = "" : Label12.Text = "" : Label17.Text = "" : Label34.Text = "" : Label51.Text = "" : Label76.Text = ""
        Label92.Text = "" : Label94.Text = "" : Label97.Text = ""
        KDVT_YUV.Text = "" : KDVT_OR.Text = "" : KDVT_TUT.Text = ""
        TextBox20.Text = ""
        TextBox20.Enabled = True
        TextBox19.Enabled = True
        TextBox7.ReadOnly = False
        BFis_Kaydet.Text = XL_ONAYLA
        Button7.Enabled = True
        tablo.Rows.Clear()
        eb_sira = 1
        L_SATSAY.Text = Str(tablo.Rows.Count)
        ComboBox23.Text = VT_BILGI("tbl_doviz", "a_id", "a_kod", 0)
        Tsayi1.TextBox1.Text = "1"
        TextBox2.Text = "1"
        XGrid1.GridView1.OptionsBehavior.Editable = True
        stok_fisi(-1, -1)
        IslemNoGetir(0)
        T_TOPLAM_HESAPLA()
        TextBox1.Focus()
    End Sub

    '---------------------------------------------------------------- buttons

    ''' <summary>Yeni: a fresh invoice; an open one that was saved but not confirmed is asked about first.</summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        If KKON.Text <> X_YENI_KAYIT And Button7.Enabled = True Then
            If SORU("Dikkat", "Belgeyi onaylamadınız. Ekranı temizlemek istiyormusunuz?", "HE") = XL_Hayir Then TextBox1.Focus() : Exit Sub
        End If
        yeni_belge()
    End Sub

    ''' <summary>F5 beside the process number: the next free number, when the box is empty.</summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        If Trim(TextBox7.Text) = "" Then IslemNoGetir(0)
        TextBox1.Focus()
    End Sub

    ''' <summary>The "..." beside the customer code: the customer list, as F3 on the code box.</summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        TextBox19.Focus()
        TextBox19_KeyDown(TextBox19, New KeyEventArgs(Keys.F3))
    End Sub

    ''' <summary>Kapat: the form has no list behind it, so closing it ends the sale screen (FormClosing sends its close here).</summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        If KKON.Text <> X_YENI_KAYIT And Button7.Enabled = True And Val(Parametre(-1, "088")) = 0 Then
            If SORU("Dikkat", "Belgeyi onaylamadınız. Çıkmak istiyormusunuz?", "HE") = XL_Hayir Then TextBox1.Focus() : Exit Sub
        End If
        Belge_Ac("FATURA", Val(FTUR.Tag), Val(K_ID.Text), 0)
        genel.U_YONET.CIKART("Satış Faturası")
        Me.Dispose()
    End Sub

    '---------------------------------------------------------------- stock group update of the chosen lines

    ''' <summary>"Seçilenlerin Gruplarını Güncelle": the group 5 and 6 lists (an empty first choice), as the depot transfer fills them.</summary>
    Private Sub MenuItem43_Click(sender As Object, e As EventArgs) Handles MenuItem43.Click
        For Each G As KeyValuePair(Of ComboBox, String) In {New KeyValuePair(Of ComboBox, String)(C_grup5, "stokgrup5"), New KeyValuePair(Of ComboBox, String)(C_grup6, "stokgrup6")}
            Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_adi FROM " & KUL.tfrm & G.Value & " ORDER BY a_adi")
            G.Key.Items.Clear()
            G.Key.Items.Add("")
            For i As Integer = 0 To DT.Rows.Count - 1
                G.Key.Items.Add(NULA(DT, i, "a_adi"))
            Next
            G.Key.SelectedIndex = 0
        Next
        S_GRP_GUN.Visible = True
        S_GRP_GUN.BringToFront()
    End Sub

    Private Sub B_grup_Kapat_Click(sender As Object, e As EventArgs) Handles B_grup_Kapat.Click
        S_GRP_GUN.Visible = False
    End Sub

    Private Sub B_grup5_Click(sender As Object, e As EventArgs) Handles B_grup5.Click
        Grup_Guncelle("a_grup5", C_grup5)
    End Sub

    Private Sub B_grup6_Click(sender As Object, e As EventArgs) Handles B_grup6.Click
        Grup_Guncelle("a_grup6", C_grup6)
    End Sub

    ''' <summary>Writes the chosen group into the stock cards of the selected lines.</summary>
    Private Sub Grup_Guncelle(ByVal Alan As String, ByVal CB As ComboBox)
        For Sat As Integer = 0 To XGrid1.RowCount - 1
            If XGrid1.Rows(Sat).Selected AndAlso XGrid1.X_NULN(Sat, "sid") <> 0 Then
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET " & Alan & " = @GRUP WHERE a_id = @ID", "@GRUP", CB.Text, "@ID", XGrid1.X_NULN(Sat, "sid"))
            End If
        Next
        SORU("Bilgi", If(Alan = "a_grup5", "Grup 5", "Grup 6") & " Güncellemesi tamamlandı", "T")
        CB.Focus()
    End Sub

    '---------------------------------------------------------------- the lines grid (after the sales invoice's)

    Private Sub XGrid1_Resize(sender As Object, e As EventArgs) Handles XGrid1.Resize
        ' The unit combo sits over a cell, so it is hidden when the grid moves under it.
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

    ''' <summary>The stock list for the focused line: one pick sets the code (which adds the line), several are added as lines.</summary>
    Private Sub XGrid1_XGrid_But_Click(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles XGrid1.XGrid_But_Click
        If Button7.Enabled = False Then SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T") : Exit Sub
        If XGrid1.GridView1.FocusedColumn.Name <> "skod" Then Exit Sub
        If XGrid1.X_NULN(XGrid1.Sec_Sat, "sid") <> 0 Then Exit Sub
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then Exit Sub
        End If
        genel.F_STOK.ShowDialog()
        If genel.F_STOK.Tag = "SEC" Then
            If genel.F_STOK.DGV1.SelectedRowsCount > 1 Then
                Secilenleri_Ekle(genel.F_STOK.DGV1)
            Else
                XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "skod", genel.F_STOK.KOD)
            End If
        End If
    End Sub

    ''' <summary>A code typed on an empty line adds the item (saving a new invoice first); other edits recalculate and save the line.</summary>
    Private Sub XGrid1_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanged
        If SW Then Exit Sub
        BIRIMLER.Visible = False
        If Button7.Enabled = False Then SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T") : Exit Sub
        Dim SATIR As Integer = Math.Max(e.RowHandle, 0)
        Dim KOD As String = XGrid1.X_NULA(SATIR, "skod")
        SW = True
        If e.Column.Name = "sdovadi" Then
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtur", Val(VT_BILGI("tbl_doviz", "a_kod", "a_id", XGrid1.X_NULA(SATIR, "sdovadi"))))
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovkur", doviz_kuru(XGrid1.X_NULN(SATIR, "sdovtur"), TextBox5.Text))
        End If
        If e.Column.Name = "skod" And XGrid1.X_NULN(SATIR, "sid") = 0 Then
            If Trim(KOD) <> "" AndAlso (KKON.Text <> X_YENI_KAYIT OrElse EVRAK_EKLE()) Then T_kalem_ekle(SATIR, KOD, 1)
        Else
            T_kalem_duzelt(SATIR, e.Column.ColumnHandle, KOD)
        End If
        SW = False
    End Sub

    ''' <summary>Ins adds a line at the end of the grid, F7 shows the quantities of the line's stock.</summary>
    Private Sub XGrid1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_KeyDown
        Grid_Tus(e)
    End Sub

    Private Sub XGrid1_XGrid_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_Text_KeyDown
        Grid_Tus(e)
    End Sub

    Private Sub Grid_Tus(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Insert Then
            e.Handled = True
            If Button7.Enabled = False Then Exit Sub
            If XGrid1.Rows.Count > 0 AndAlso XGrid1.X_NULN(XGrid1.Rows.Count - 1, "sid") = 0 Then Exit Sub
            XGrid1.GridView1.AddNewRow()
            XGrid1.Focus()
            XGrid1.GridView1.FocusedRowHandle = XGrid1.Rows.Count - 1
            XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
        ElseIf e.KeyCode = Keys.F7 Then
            e.Handled = True
            Dim KOD As String = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "skod")
            If KOD = "" Then Exit Sub
            Dim F_MIK As New STOK_MIKTAR
            F_MIK.BUL_KOD(KOD)
            F_MIK.ShowDialog()
        End If
    End Sub

    '---------------------------------------------------------------- VAT withholding panel

    Private Sub B_KDVT1_Click(sender As Object, e As EventArgs) Handles B_KDVT1.Click
        GBKDVT.Visible = False
    End Sub

    Private Sub KDVT_OR_KeyPress(sender As Object, e As KeyPressEventArgs) Handles KDVT_OR.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True : B_KDVT1.Focus()
        If filtre_s(KDVT_OR, e.KeyChar) = False Then e.Handled = True
    End Sub

    Private Sub KDVT_OR_LostFocus(sender As Object, e As EventArgs) Handles KDVT_OR.LostFocus
        T_TOPLAM_HESAPLA()
    End Sub

    Private Sub KDVT_YUV_KeyPress(sender As Object, e As KeyPressEventArgs) Handles KDVT_YUV.KeyPress
        If filtre_s(KDVT_YUV, e.KeyChar) = False Then e.Handled = True
    End Sub

    Private Sub KDVT_YUV_LostFocus(sender As Object, e As EventArgs) Handles KDVT_YUV.LostFocus
        T_TOPLAM_HESAPLA()
    End Sub

End Class
