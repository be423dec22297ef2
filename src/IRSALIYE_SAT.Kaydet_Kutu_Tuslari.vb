Imports eyaz
Imports eyaz.eyazdll4

' Event handlers of the sales waybill, as on its twin, the purchase
' waybill (IRSALIYE_AL: notes button, general discount box), and the purchase invoice's save and
' view buttons (FATURA_AL).
Partial Public Class IRSALIYE_SAT

    '---------------------------------------------------------------- buttons

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' The account, warehouse and process number are all checked before anything is written.
        TextBox19.Tag = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox19.Text))
        If Val(TextBox19.Tag) = 0 Then SORU("Bilgi", "Cari Hesap Kodu Hatalı", "T") : Exit Sub

        TextBox12.Tag = Val(VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox12.Text))
        If Val(TextBox12.Tag) = 0 Then SORU("Bilgi", "Depo Kodu Hatalı", "T") : Exit Sub

        If Trim(TextBox7.Text) = "" Then SORU("Uyarı", "İşlem nosu boş olamaz.", "T") : TextBox7.Focus() : Exit Sub
        Depo_Guncelle()
        belge_kaydet(0)
    End Sub

    ''' <summary>"İncele": the chosen waybill is opened read-only.</summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        belge_duzelt()
        Button7.Enabled = False
        BFis_Kaydet.Enabled = False
    End Sub

    ''' <summary>The "..." beside the customer code: the customer list (F3 on the code box).</summary>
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

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        ' Notes are keyed by the process number and record id, so an unsaved waybill has none.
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

    '---------------------------------------------------------------- header and search boxes

    ''' <summary>The customer's id, name and shipping addresses follow the typed code.</summary>
    Public Sub TextBox19_LostFocus(sender As Object, e As EventArgs) Handles TextBox19.LostFocus
        Dim Onceki As Long = Val(TextBox19.Tag)
        TextBox19.Tag = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox19.Text))
        Label27.Text = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_adi", TextBox19.Text)
        Cari_Adres(Val(TextBox19.Tag))
        If Val(TextBox19.Tag) <> Onceki AndAlso Val(TextBox19.Tag) <> 0 Then Cari_Ack_Kontrol(Val(TextBox19.Tag)) : UYARI_KONTROL(Val(TextBox19.Tag))
    End Sub

    Private Sub TextBox19_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox19.KeyDown
        If e.KeyCode = Keys.F3 Then Button14.PerformClick()
    End Sub

    Private Sub TextBox19_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox19.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True : TextBox12.Focus()
    End Sub

    Private Sub TextBox12_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox12.KeyDown
        If e.KeyCode = Keys.F3 Then Button12.PerformClick()
    End Sub

    Private Sub TextBox5_LostFocus(sender As Object, e As EventArgs) Handles TextBox5.LostFocus
        TextBox5.Text = tarih_mi(TextBox5)
    End Sub

    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
        TextBox1.Text = tarih_mi(TextBox1)
    End Sub

    Private Sub TextBox2_LostFocus(sender As Object, e As EventArgs) Handles TextBox2.LostFocus
        TextBox2.Text = tarih_mi(TextBox2)
    End Sub

    ''' <summary>Customer code of the search panel: F3 lists the customers, leaving it shows the name.</summary>
    Private Sub TextBox14_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox14.KeyDown
        If e.KeyCode = Keys.F3 Then Button1.PerformClick()
    End Sub

    Private Sub TextBox14_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox14.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True : CbMs1.Focus()
    End Sub

    Private Sub TextBox14_LostFocus(sender As Object, e As EventArgs) Handles TextBox14.LostFocus
        TextBox14.Tag = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox14.Text))
        Label9.Text = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_adi", TextBox14.Text)
    End Sub

    ''' <summary>The general discount box takes digits only, and none on a finalized waybill.</summary>
    Private Sub TextBox20_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox20.KeyPress
        If Button7.Enabled = False Then e.Handled = True : Exit Sub
        If filtre_s(TextBox20, e.KeyChar) = False Then e.Handled = True
    End Sub

    Private Sub TextBox20_GotFocus(sender As Object, e As EventArgs) Handles TextBox20.GotFocus
        ' The formatted value written after F5 or F6 is made editable again.
        TextBox20.Text = V_SIL(TextBox20.Text)
    End Sub

    Private Sub TextBox20_LostFocus(sender As Object, e As EventArgs) Handles TextBox20.LostFocus
        If Trim(TextBox7.Text) = "" Then Exit Sub
    End Sub

    '---------------------------------------------------------------- the lines grid

    Private Sub XGrid1_XGrid_LeftCoordChanged(sender As Object, e As EventArgs) Handles XGrid1.XGrid_LeftCoordChanged
        ' The unit combo sits over a cell, so it is hidden when the grid scrolls.
        BIRIMLER.Visible = False
    End Sub

    Private Sub XGrid1_XGrid_TopRowChanged(sender As Object, e As EventArgs) Handles XGrid1.XGrid_TopRowChanged
        BIRIMLER.Visible = False
    End Sub

    Private Sub XGrid1_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid1.XGrid_RowCellClick
        XGrid1.GridView1.ShowEditor()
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
                If Not Duzenleniyor Then e.Handled = True : Button13.PerformClick()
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
