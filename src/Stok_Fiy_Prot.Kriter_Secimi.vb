' Handles the criteria controls of the stock price form. A typed stock code is resolved to its id
' and name, and the id is kept in the box's Tag. Button23 later reads that Tag to decide whether
' the group-5 picker may open. Two checkboxes turn criteria groups off and clear their fields.
Imports eyaz.eyazdll4

Partial Public Class Stok_Fiy_Prot
    Inherits System.Windows.Forms.Form

    Sub TB_SID_xEYAZ_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_SID.xEYAZ_LostFocus
        Dim SQLT As String = ""
        Dim TT As New DataTable
        TB_SID.Metin.Text = Trim(TB_SID.Metin.Text)
        ' Blank input resets Tag to 0 and clears the name label without querying.
        If TB_SID.Metin.Text = "" Then TB_SID.Metin.Tag = 0 : TB_SID.Metin.Text = "" : LB_SID.Text = "" : Exit Sub
        SQLT = ""
        SQLT = "SELECT a_id, a_kod, a_adi"
        SQLT += " FROM " & KUL.tfrm & "stok"
        ' Doubling single quotes keeps a code containing an apostrophe inside the N'' literal.
        SQLT += " WHERE a_kod = N'" & Replace(TB_SID.Metin.Text, "'", "''") & "'"
        TT = SQL_TABLO_2005(B_SQL, SQLT, "T", False, False, False, False)
        TB_SID.Metin.Tag = NULN(TT, 0, "a_id")
        TB_SID.Metin.Text = NULA(TT, 0, "a_kod")
        LB_SID.Text = NULA(TT, 0, "a_adi")
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim ffr As CARIHG
        ffr = New CARIHG
        ffr.KOD = ""
        ffr.ShowDialog()
        ' An empty KOD from the dialog leaves the previous group text in place.
        If ffr.KOD <> "" Then TM_CGRUP.Text = ffr.KOD
        ffr.Dispose()
        TM_CGRUP.Focus()
    End Sub

    Private Sub Panel5_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel5.Paint

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' While checked, the customer criteria are disabled and cleared so stale values don't stay
        ' behind.
        GroupBox1.Enabled = Not CheckBox1.Checked
        If CheckBox1.Checked = True Then
            TB_CID.Metin.Tag = ""
            TB_CID.Metin.Text = ""
            LB_CID.Text = ""
            TM_CGRUP.Text = ""
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        GroupBox2.Enabled = Not CheckBox2.Checked
        If CheckBox2.Checked = True Then
            ' Tag becomes "", and Val("") is 0, so Button23 treats this as no stock chosen.
            TB_SID.Metin.Tag = ""
            TB_SID.Metin.Text = ""
            LB_SID.Text = ""
            SGruplar1.G1.Text = ""
            SGruplar1.G2.Text = ""
            SGruplar1.G3.Text = ""
            SGruplar1.G4.Text = ""
        End If
    End Sub

    Private Sub TB_CID_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_CID.Load

    End Sub

    Private Sub TB_SID_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_SID.Load

    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        ' The group-5 picker opens only when neither a first-level group nor a stock is selected.
        If Val(SGruplar1.G1.SelectedValue) <> 0 Then MKUTU("Stok Grup 5 Yanlız Kullanılabilir", "T", "Uyarı") : Exit Sub
        If Val(TB_SID.Metin.Tag) <> 0 Then MKUTU("Stok Grup 5 Yanlız Kullanılabilir", "T", "Uyarı") : Exit Sub
        Dim ffr As New STOK_GRUP5
        ffr.KOD = ""
        ffr.ShowDialog()
        ' Unlike the customer group picker, an empty KOD here overwrites TextBox81.
        TextBox81.Text = ffr.KOD
        ffr.Dispose()
        TextBox81.Focus()
    End Sub
End Class
