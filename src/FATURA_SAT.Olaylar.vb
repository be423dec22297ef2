Imports eyaz
Imports eyaz.eyazdll4

' Event handlers of the sales invoice, as on the sibling document forms
' (IRSALIYE_SAT's grid, unit and VAT-withholding handlers, FATURA_SAT_BAR's customer and date boxes,
' FATURA_AL's save button).
Partial Public Class FATURA_SAT

    '---------------------------------------------------------------- header boxes

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' The account, warehouse and process number are all checked before Depo_Guncelle and
        ' belge_kaydet, so any failure exits before anything is written.
        TextBox19.Tag = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox19.Text))
        If Val(TextBox19.Tag) = 0 Then SORU("Bilgi", "Cari Hesap Kodu Hatalı", "T") : Exit Sub

        TextBox12.Tag = Val(VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox12.Text))
        If Val(TextBox12.Tag) = 0 Then SORU("Bilgi", "Depo Kodu Hatalı", "T") : Exit Sub

        If Trim(TextBox7.Text) = "" Then SORU("Uyarı", "İşlem nosu boş olamaz.", "T") : TextBox7.Focus() : Exit Sub
        Depo_Guncelle()
        belge_kaydet(0)
    End Sub

    ''' <summary>The customer's id, name, shipping addresses and credit room follow the typed code.</summary>
    Public Sub TextBox19_LostFocus(sender As Object, e As EventArgs) Handles TextBox19.LostFocus
        Dim Onceki As Long = Val(TextBox19.Tag)
        TextBox19.Tag = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox19.Text))
        Label27.Text = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_adi", TextBox19.Text)
        Cari_Adres(Val(TextBox19.Tag))
        Lbl_Limit.Text = Format(Risk_Limiti_Hesapla(Val(TextBox19.Tag)), "##,###.#0")
        If Val(TextBox19.Tag) <> Onceki AndAlso Val(TextBox19.Tag) <> 0 Then Cari_Ack_Kontrol(Val(TextBox19.Tag)) : UYARI_KONTROL(Val(TextBox19.Tag))
    End Sub

    Private Sub TextBox19_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox19.KeyDown
        If e.KeyCode = Keys.F3 Then Button14.PerformClick()
        If e.KeyCode = Keys.F5 Then
            Dim F_ID As New CARI
            F_ID.TextBox56.Text = 1
            Dim Bos_E As New System.EventArgs
            F_ID.S_Ekle_Click(sender, Bos_E)
            F_ID.B_BUL_Click(sender, Bos_E)
            F_ID.ShowDialog()
            TextBox19.Text = F_ID.TextBox1.Text
            F_ID.Dispose()
            U_YONET.CIKART("Cari Hesap Kartları")
            TextBox19.Focus()
        End If
    End Sub

    Private Sub TextBox19_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox19.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            TextBox12.Focus()
        End If
    End Sub

    ''' <summary>The "..." beside the customer code: the customer list (F3 on the code box).</summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Dim D_TB As New CARI_Y
        D_TB.ShowDialog()
        ' An empty KOD means the list was closed without a choice, so the current customer stays.
        If D_TB.KOD <> "" Then
            TextBox19.Text = D_TB.KOD
            TextBox19_LostFocus(sender, e)
        End If
        D_TB.Dispose()
        TextBox19.Focus()
    End Sub

    Private Sub TextBox12_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox12.KeyDown
        If e.KeyCode = Keys.F3 Then Button12.PerformClick()
    End Sub

    Private Sub TextBox5_GotFocus(sender As Object, e As EventArgs) Handles TextBox5.GotFocus
        TextBox5.SelectAll()
    End Sub

    Private Sub TextBox5_LostFocus(sender As Object, e As EventArgs) Handles TextBox5.LostFocus
        TextBox5.Text = tarih_mi(TextBox5)
    End Sub

    Private Sub TextBox20_GotFocus(sender As Object, e As EventArgs) Handles TextBox20.GotFocus
        TextBox20.Text = V_SIL(TextBox20.Text)
    End Sub

    Private Sub TextBox20_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox20.KeyPress
        ' Typing is blocked while the save button is disabled.
        If Button7.Enabled = False Then e.Handled = True : Exit Sub
        If filtre_s(TextBox20, e.KeyChar) = False Then e.Handled = True
    End Sub

    ''' <summary>
    ''' General discount (as the sales waybill's): F5 spreads the amount typed over the lines as one
    ''' rate (Shift+F5 on the amount before VAT), F6 gives every line the rate typed. An empty box
    ''' asks to take the general discount off.
    ''' </summary>
    Private Sub TextBox20_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox20.KeyDown
        If e.KeyCode <> Keys.F5 And e.KeyCode <> Keys.F6 Then Exit Sub
        If Button7.Enabled = False Then Exit Sub
        Dim I As Integer
        Dim ORAN As Double = 0
        Dim EB As Double = Val(V_SIL(TextBox20.Text))
        If EB = 0 Then
            If MKUTU("Genel İskontoyu Kaldıralım mı ? ", "HE", "Uyarı") <> XL_Evet Then Exit Sub
        ElseIf e.KeyCode = Keys.F6 Then
            ORAN = EB
        Else
            Dim fttu, fktu, fiktu As Double
            For I = 0 To XGrid1.Rows.Count - 1
                fttu += XGrid1.X_NULD(I, "stutar")
                fktu += XGrid1.X_NULD(I, "tut_kdv")
                fiktu += XGrid1.X_NULD(I, "tut_isk")
            Next
            If fttu <= 0 Then Exit Sub
            If e.Shift = False Then
                ORAN = EB * 100 / (fttu + fktu - fiktu)
            Else
                ORAN = EB * 100 / (fttu - fiktu)
            End If
        End If
        For I = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULA(I, "skod") <> "" Then
                SW = True
                XGrid1.GridView1.SetRowCellValue(I, "a_gsisko", ORAN)
                T_kalem_duzelt(I, 0, XGrid1.X_NULA(I, "skod"))
                SW = False
            End If
        Next
        TextBox20.Text = 0
        T_TOPLAM_HESAPLA()
        belge_toplam()
        TextBox20.Focus()
    End Sub

    Private Sub TextBox20_LostFocus(sender As Object, e As EventArgs) Handles TextBox20.LostFocus
        If Trim(TextBox7.Text) = "" Then Exit Sub
    End Sub

    ''' <summary>Customer code of the search panel: F3 lists the customers, leaving it shows the name.</summary>
    Private Sub TextBox14_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox14.KeyDown
        If e.KeyCode = Keys.F3 Then Button1.PerformClick()
    End Sub

    Private Sub TextBox14_LostFocus(sender As Object, e As EventArgs) Handles TextBox14.LostFocus
        TextBox14.Tag = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox14.Text))
        Label9.Text = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_adi", TextBox14.Text)
    End Sub

    '---------------------------------------------------------------- VAT withholding panel

    Private Sub B_KDVT1_Click(sender As Object, e As EventArgs) Handles B_KDVT1.Click
        GBKDVT.Visible = False
    End Sub

    Private Sub KDVT_OR_KeyPress(sender As Object, e As KeyPressEventArgs) Handles KDVT_OR.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            B_KDVT1.Focus()
        End If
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

    '---------------------------------------------------------------- menus of the lines grid

    Private Sub MenuItem9_Click(sender As Object, e As EventArgs) Handles MenuItem9.Click
        XGrid1.GridView1.SelectAll()
    End Sub

    Private Sub MenuItem10_Click(sender As Object, e As EventArgs) Handles MenuItem10.Click
        For i As Integer = 0 To XGrid1.Rows.Count - 1
            XGrid1.GridView1.UnselectRow(i)
        Next
    End Sub

    Private Sub MenuItem7_Click(sender As Object, e As EventArgs) Handles MenuItem7.Click
        HIZ_EKNOTLAR()
    End Sub

    Private Sub MenuItem40_Click(sender As Object, e As EventArgs) Handles MenuItem40.Click
        LStok_Yeterlilik()
    End Sub

    ''' <summary>"KDV Tevkifatı Uygula": the withholding panel, read-only on a finalized invoice.</summary>
    Private Sub MenuItem15_Click(sender As Object, e As EventArgs) Handles MenuItem15.Click
        GBKDVT.Size = New Size(285, 107)
        GBKDVT.Location = New Point(Panel7.Width - 295, Panel7.Height - 127)
        GBKDVT.Visible = True
        GBKDVT.BringToFront()
        KDVT_OR.ReadOnly = Not Button7.Enabled
        KDVT_YUV.ReadOnly = Not Button7.Enabled
        KDVT_OR.Focus()
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        GroupBox9.Visible = False
        TextBox9.Focus()
    End Sub

    '---------------------------------------------------------------- the unit picker over the grid

    Private Sub BIRIMLER_KeyDown(sender As Object, e As KeyEventArgs) Handles BIRIMLER.KeyDown
        Dim Sutun As String = ""
        ' Left goes back to the quantity cell of the same line, Enter or Right on to the unit price.
        If e.KeyCode = Keys.Left Then Sutun = "sbrmmik"
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Then Sutun = "sbrmfiy"
        If Sutun = "" Then Exit Sub
        e.Handled = True
        Try
            XGrid1.Focus()
            XGrid1.GridView1.FocusedRowHandle = XGrid1.X_Secili_Satir
            XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns(Sutun)
            XGrid1.GridView1.ShowEditor()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BIRIMLER_SelectedIndexChanged(sender As Object, e As EventArgs) Handles BIRIMLER.SelectedIndexChanged
        If Trim(Mid(BIRIMLER.Text, 1, 30)) = "" Then Exit Sub
        ' CSW set means the list is being filled in code, not chosen by the user.
        If CSW = True Then Exit Sub
        Dim SATIR As Integer = XGrid1.CurrentCell.RowIndex
        Dim CARPAN As Double = Val(Trim(Mid(BIRIMLER.Text, 30, Len(BIRIMLER.Text))))
        Dim ESKI_FIY As Double = XGrid1.X_NULD(SATIR, "sfiyat")

        SW = True
        XGrid1.GridView1.SetRowCellValue(SATIR, "sabirim", Trim(Mid(BIRIMLER.Text, 1, 30)))
        ' The unit price is the base price times the multiplier; a multiplier that is not positive
        ' falls back to the base unit.
        If CARPAN <= 0 Then
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmfiy", ESKI_FIY)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmcarp", 1)
        Else
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmfiy", ESKI_FIY * CARPAN)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmcarp", CARPAN)
        End If
        ' Only lines bound to a stock record are recalculated and saved.
        If XGrid1.X_NULN(SATIR, "sid") <> 0 Then T_kalem_duzelt(SATIR, 0, XGrid1.X_NULA(SATIR, "skod"))
        SW = False
    End Sub

    '---------------------------------------------------------------- the lines grid

    Private Sub XGrid1_Resize(sender As Object, e As EventArgs) Handles XGrid1.Resize
        ' The unit combo sits over a cell, so its position is wrong after a resize.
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

    Private Sub XGrid1_XGrid_But_Click(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles XGrid1.XGrid_But_Click
        If Button7.Enabled = False Then
            SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            Exit Sub
        End If
        If XGrid1.GridView1.FocusedColumn.Name = "skod" Then Stok_Sec()
    End Sub

    ''' <summary>
    ''' The stock list for the focused line. Several picks are added as lines; a single pick sets skod,
    ''' which builds the line in CellValueChanged.
    ''' </summary>
    Private Sub Stok_Sec()
        ' Assortment, package and waybill lines cannot switch to another stock.
        If XGrid1.X_NULA(XGrid1.Sec_Sat, "a_reftip") = "A" Or XGrid1.X_NULA(XGrid1.Sec_Sat, "a_reftur") = "DPK" Or XGrid1.X_NULA(XGrid1.Sec_Sat, "a_reftur") = "SPK" Then Exit Sub
        If XGrid1.X_NULN(XGrid1.Sec_Sat, "itur") <> 0 And XGrid1.X_NULN(XGrid1.Sec_Sat, "itur") <> Val(FTUR.Tag) Then Exit Sub
        ' A new document is saved first, and the pick is abandoned if saving fails.
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then Exit Sub
        End If
        F_STOK.ShowDialog()
        If F_STOK.Tag = "SEC" Then
            If F_STOK.DGV1.SelectedRowsCount() > 1 Then
                Secilenleri_Ekle(F_STOK.DGV1)
            Else
                XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "skod", F_STOK.KOD)
            End If
        End If
    End Sub

    Private Sub XGrid1_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanged
        ' SW stops this handler from re-entering: every SetRowCellValue below raises it again.
        If SW Then Exit Sub

        ' Package lines may not get a zero or negative unit price or quantity: the value captured
        ' when the cell got focus is put back.
        If e.Column.Name = "sbrmfiy" And XGrid1.X_NULD(e.RowHandle, "sbrmfiy") <= 0 And (XGrid1.X_NULA(e.RowHandle, "a_reftur") = "SPK" Or XGrid1.X_NULA(e.RowHandle, "a_reftur") = "DPK") Then
            SW = True
            XGrid1.GridView1.SetRowCellValue(e.RowHandle, e.Column, eskibrmfiy)
            SW = False
            Exit Sub
        End If
        If e.Column.Name = "sbrmmik" And XGrid1.X_NULD(e.RowHandle, "sbrmmik") <= 0 And XGrid1.X_NULA(e.RowHandle, "a_reftur") = "SPK" Then
            XGrid1.GridView1.SetRowCellValue(e.RowHandle, e.Column, eskiMik / XGrid1.X_NULD(e.RowHandle, "sbrmcarp"))
            Exit Sub
        End If

        BIRIMLER.Visible = False
        If Button7.Enabled = False Then
            SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            Exit Sub
        End If

        Dim SATIR As Integer = e.RowHandle
        If SATIR < 0 Then SATIR = 0
        Dim SUTUN As String = e.Column.Name
        Dim KOD As String = XGrid1.X_NULA(SATIR, "skod")

        If SUTUN = "sbrmmik" And XGrid1.X_NULN(SATIR, "sid") <> 0 Then
            ' The critical-level check only warns and keeps the edit.
            If STOK_SEVIYE(XGrid1.X_NULN(SATIR, "sid"), CLng(Val(TextBox12.Tag)), "C", XGrid1.X_NULD(SATIR, "smik")) Then
                SORU("Uyarı", XGrid1.X_NULA(SATIR, "sadi") & " adlı stok" & vbCrLf & Label21.Text & " deposunda" & vbCrLf & "kritik seviye altına inecek." & vbCrLf, "T")
            End If
        End If

        SW = True
        If SUTUN = "sdovadi" Then
            ' sdovtur is written first: the rate lookup reads it back from the row.
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtur", Val(VT_BILGI("tbl_doviz", "a_kod", "a_id", XGrid1.X_NULA(SATIR, "sdovadi"))))
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovkur", doviz_kuru(XGrid1.X_NULN(SATIR, "sdovtur"), TextBox5.Text))
        End If

        ' A code typed on a row with no stock yet opens a new line of the invoice first.
        If SUTUN = "skod" And XGrid1.X_NULN(SATIR, "sid") = 0 Then
            If Trim(KOD) = "" OrElse Not Kalem_Ac(SATIR) Then SW = False : Exit Sub
            T_kalem_duzelt(SATIR, e.Column.ColumnHandle, KOD)
            If XGrid1.X_NULN(SATIR, "sid") = 0 Then Kalem_Kapat(SATIR)
        Else
            T_kalem_duzelt(SATIR, e.Column.ColumnHandle, KOD)
        End If

        BAS_BILGI(XGrid1.X_NULA(SATIR, "skod"), Label45, CLng(Val(TextBox12.Tag)))
        SW = False
    End Sub

    ''' <summary>
    ''' Opens an empty stkcdet line of this invoice for grid row SATIR (the next a_sira), which
    ''' T_kalem_duzelt then fills. A new document is saved first; False when that fails.
    ''' </summary>
    Private Function Kalem_Ac(ByVal SATIR As Integer) As Boolean
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then Return False
        End If
        Dim SIRA As Long = NULN(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT MAX(a_sira) AS EBID FROM " & KUL.tper & "stkcdet WHERE a_tur = @TUR AND a_id = @ID", "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text)), 0, "EBID") + 1
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "stkcdet (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_fattur, a_fatid, a_bloke, a_kesin) VALUES (@TUR, @ID, @SIRA, @SIRA, @TARIH, @CARI, 0, @TUR, @ID, 0, 0)",
            "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", SIRA, "@TARIH", Tarih_Prm(TextBox5.Text), "@CARI", Val(TextBox19.Tag))
        XGrid1.GridView1.SetRowCellValue(SATIR, "sira", SIRA)
        XGrid1.GridView1.SetRowCellValue(SATIR, "sirano", SIRA)
        XGrid1.GridView1.SetRowCellValue(SATIR, "itur", Val(FTUR.Tag))
        XGrid1.GridView1.SetRowCellValue(SATIR, "ino", Val(K_ID.Text))
        Return True
    End Function

    ''' <summary>Drops the empty line that Kalem_Ac opened when no stock was found for the code.</summary>
    Private Sub Kalem_Kapat(ByVal SATIR As Integer)
        Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "stkcdet WHERE a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA AND a_stok_id = 0",
            "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", XGrid1.X_NULN(SATIR, "sira"))
        XGrid1.GridView1.SetRowCellValue(SATIR, "sira", 0)
    End Sub

    Private Sub XGrid1_XGrid_CellValueChanging(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanging
        Dim str As String = e.Column.Name
        Dim SelIrs As Integer = XGrid1.Sec_Sat
        ' Assortment main lines and package lines keep their code and unit; lines that came from an
        ' order are locked.
        If XGrid1.X_NULA(SelIrs, "a_reftip") = "A" Or XGrid1.X_NULA(SelIrs, "a_reftur") = "DPK" Then
            If (str = "skod") Or (str = "sbrmmik") Or (str = "sabirim") Then XGrid1.GridView1.HideEditor()
            If Val(XGrid1.X_NULA(SelIrs, "a_sipdur")) = 1 Then
                MKUTU("Siparişten Gelen Bir Paket Stok Miktarı Değiştirilemez", "T", "Uyarı")
                XGrid1.GridView1.HideEditor()
            End If
        End If
        If XGrid1.X_NULA(SelIrs, "a_reftur") = "SPK" Then
            If (str = "skod") Or (str = "sabirim") Then
                XGrid1.GridView1.HideEditor()
                Exit Sub
            End If
            If Val(XGrid1.X_NULA(SelIrs, "a_sipdur")) = 1 Then
                MKUTU("Siparişten Gelen Bir Paket Stok Miktarı Değiştirilemez", "T", "Uyarı")
                XGrid1.GridView1.HideEditor()
            End If
        End If
    End Sub

    Private Sub XGrid1_XGrid_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid1.XGrid_FocusedColumnChanged
        Satir_Sutun_Degisti()
        ' These values are what the change handler restores when a package price or quantity is rejected.
        If e.FocusedColumn Is Nothing Then Exit Sub
        If e.FocusedColumn.Name = "sbrmfiy" Then
            eskibrmfiy = XGrid1.X_NULD(XGrid1.Sec_Sat, "sbrmfiy")
        ElseIf e.FocusedColumn.Name = "sbrmmik" Then
            eskiMik = XGrid1.X_NULD(XGrid1.Sec_Sat, "smik")
        End If
    End Sub

    Private Sub XGrid1_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid1.XGrid_FocusedRowChanged
        Satir_Sutun_Degisti()
        Select Case XGrid1.X_Secili_Sutun
            Case "sbrmfiy"
                eskibrmfiy = XGrid1.X_NULD(XGrid1.Sec_Sat, "sbrmfiy")
            Case "sbrmmik"
                eskiMik = XGrid1.X_NULD(XGrid1.Sec_Sat, "smik")
        End Select
        ' Stock info follows the focused row only when parameter 109 is 1.
        If Val(Parametre(-1, "109")) = 1 Then
            BAS_BILGI(XGrid1.X_NULA(XGrid1.X_Secili_Satir, "skod"), Label45, XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_ambar_id"))
        End If
    End Sub

    ''' <summary>
    ''' After the focused cell moves: the order and movement panels follow the line, and on the unit
    ''' column the unit picker opens over the cell with the card's three units.
    ''' </summary>
    Private Sub Satir_Sutun_Degisti()
        BIRIMLER.Visible = False
        If GroupBox4.Visible Then SIP_BUL()
        If F_STOKHRK.Visible Then
            F_STOKHRK.Stok_ID = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "sid")
            F_STOKHRK.Lbl_Stok.Text = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "sadi") & " Hareket Kayıtları"
            F_STOKHRK.Cari_ID = CLng(Val(TextBox19.Tag))
            F_STOKHRK.FTUR = CLng(Val(FTUR.Tag))
            F_STOKHRK.Tarih = TextBox5.Text
            F_STOKHRK.HareketBulGetir()
        End If
        If Button7.Enabled = False Then Exit Sub
        If XGrid1.GridView1.FocusedColumn Is Nothing Then Exit Sub
        If XGrid1.GridView1.FocusedColumn.Name <> "sabirim" Then Exit Sub
        If XGrid1.X_NULN(XGrid1.X_Secili_Satir, "sid") = 0 Then Exit Sub
        Dim reftur As String = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_reftur")
        If reftur = "SPK" Or reftur = "DPK" Or reftur = "RBK" Then Exit Sub

        Dim Kordinat As Rectangle = XGrid1.X_Koordinat(XGrid1.GridView1.FocusedRowHandle, XGrid1.GridView1.FocusedColumn.AbsoluteIndex)
        Dim rTablo As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_birim, a_1birim, a_1brmcar, a_2birim, a_2brmcar FROM " & KUL.tfrm & "stok WHERE a_id = @ID", "@ID", XGrid1.X_NULN(XGrid1.X_Secili_Satir, "sid"))
        BIRIMLER.Items.Clear()
        ' Each item is the unit name padded to 30 characters, a space, then its multiplier.
        BIRIMLER.Items.Add(Yasla(NULA(rTablo, 0, "a_birim"), 30, "SOL") & " " & "1")
        BIRIMLER.Items.Add(Yasla(NULA(rTablo, 0, "a_1birim"), 30, "SOL") & " " & NULD(rTablo, 0, "a_1brmcar"))
        BIRIMLER.Items.Add(Yasla(NULA(rTablo, 0, "a_2birim"), 30, "SOL") & " " & NULD(rTablo, 0, "a_2brmcar"))
        ' The cell rectangle is relative to the grid, so the grid's place is added.
        BIRIMLER.Location = New Point(Kordinat.X + 1 + XGrid1.Location.X, Kordinat.Y + XGrid1.Location.Y)
        BIRIMLER.Size = New Size(Kordinat.Width, Kordinat.Height)
        BIRIMLER.Visible = True
        BIRIMLER.BringToFront()
        CSW = True
        BIRIMLER.Text = Yasla(XGrid1.X_NULA(XGrid1.X_Secili_Satir, "sabirim"), 30, "SOL") & " " & XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sbrmcarp")
        CSW = False
        BIRIMLER.Focus()
    End Sub

    Private Sub XGrid1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles XGrid1.XGrid_DoubleClick
        ' Negative handles are group or new-item rows, not data rows.
        If XGrid1.GridView1.FocusedRowHandle < 0 Then Exit Sub
        Dim D As Integer = XGrid1.GridView1.FocusedRowHandle
        ' Only free-package lines (a_reftur "SPK") open a detail dialog.
        If XGrid1.X_NULA(D, "a_reftur") = "SPK" Then
            Dim FRM As New eyaz.PAKET_SERBEST("FAT", CInt(FTUR.Tag), CLng(K_ID.Text), XGrid1.X_NULN(D, "sira"), CLng(XGrid1.X_NULN(D, "sid")), XGrid1.X_NULA(D, "sadi"), True)
            FRM.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Keys on the lines grid, as its footer names them: Ins adds a line, F7 shows the stock's
    ''' quantities, Delete removes the selected lines.
    ''' </summary>
    Private Sub XGrid1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_KeyDown
        Grid_Tus(e, False)
    End Sub

    Private Sub XGrid1_XGrid_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_Text_KeyDown
        ' While a cell is edited, Delete edits its text and does not remove the line.
        Grid_Tus(e, True)
    End Sub

    Private Sub Grid_Tus(ByVal e As KeyEventArgs, ByVal Duzenleniyor As Boolean)
        Select Case e.KeyCode
            Case Keys.Insert
                e.Handled = True
                Kalem_Satiri_Ekle()
            Case Keys.F7
                e.Handled = True
                Stok_Miktarlari()
            Case Keys.Delete
                If Not Duzenleniyor Then e.Handled = True : HIZ_SEC_SIL()
        End Select
    End Sub

    ''' <summary>A new empty line at the end of the grid, unless the last one is still empty.</summary>
    Private Sub Kalem_Satiri_Ekle()
        If Button7.Enabled = False Then Exit Sub
        If XGrid1.Rows.Count > 0 AndAlso XGrid1.X_NULN(XGrid1.Rows.Count - 1, "sid") = 0 Then Exit Sub
        XGrid1.GridView1.AddNewRow()
        XGrid1.Focus()
        XGrid1.GridView1.FocusedRowHandle = XGrid1.Rows.Count - 1
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
    End Sub

    Private Sub Label50_Click(sender As Object, e As EventArgs) Handles Label50.Click
        Stok_Miktarlari()
    End Sub

    ''' <summary>The quantities of the focused line's stock in each warehouse.</summary>
    Private Sub Stok_Miktarlari()
        If XGrid1.Rows.Count = 0 Then Exit Sub
        Dim KOD As String = XGrid1.X_NULA(XGrid1.CurrentCell.RowIndex, "skod")
        If KOD = "" Then Exit Sub
        Dim F_MIK As New STOK_MIKTAR
        F_MIK.BUL_KOD(KOD)
        F_MIK.ShowDialog()
    End Sub

End Class
