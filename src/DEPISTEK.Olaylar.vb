' Holds the form's button and key handlers. Saving and approving both go through belge_kaydet with
' 0 or 1, and Button7's Enabled state serves as the document's not-approved flag, which the
' approval toggle and the line entry both check. Viewing mode turns off saving and grid editing
' until Button3, Button4 or Button8 turn them back on. Enter moves focus along CC_Combo, GG_Combo,
' TextBox9, and from Button2 to DGV1. The rest open the notes dialog, record info and help, or
' hide panels.
Imports eyaz.eyazdll4

''' <summary>
''' The handlers of the warehouse request (depo istek) as the other document forms hold them: Kaydet
''' saves the request, Onayla gives or takes back the user's approval (a_kulonay; a request that the
''' manager has approved, a_yononay, keeps it), İncele opens the chosen request read only, and the
''' panels' Kapat buttons close them.
''' </summary>
Partial Public Class DEPISTEK

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' Saves with 0, the same argument the approval toggle uses when it takes approval back.
        belge_kaydet(0)
        TextBox7.Focus()
    End Sub

    Private Sub BFis_Kaydet_Click(sender As Object, e As EventArgs) Handles BFis_Kaydet.Click
        If Trim(TextBox7.Text) = "" Then
            SORU("Uyarı", "İşlem nosu boş olamaz.", "T") : TextBox7.Focus() : Exit Sub
        End If
        ' A new record has no stored depistmas row to approve.
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belge onaylanamaz.", "T") : TextBox7.Focus() : Exit Sub
        End If
        ' The flags are read before anything is saved; the cancel branch checks a_yononay from
        ' this read.
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_kulonay, a_yononay FROM " & KUL.tper & "depistmas WHERE a_id = @ID", "@ID", Val(K_ID.Text))
        ' An enabled Button7 stands for a document not yet approved, so this branch approves.
        If Button7.Enabled Then
            belge_kaydet(1)
            ' Read again after belge_kaydet(1): if a_kulonay is still 0, the approval did not take
            ' and the buttons stay as they were.
            DT = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_kulonay, a_yononay FROM " & KUL.tper & "depistmas WHERE a_id = @ID", "@ID", Val(K_ID.Text))
            If NULN(DT, 0, "a_kulonay") = 0 Then Exit Sub
            BFis_Kaydet.Text = XL_ONAYIPTAL
            ' With Button7 off, the line entry also refuses edits, unit changes and file imports.
            Button7.Enabled = False
            TextBox7.Enabled = False
            Button10.Enabled = False
        Else
            If NULN(DT, 0, "a_yononay") <> 0 Then
                SORU("Uyarı", "Yönetici onayı almış belgenin onayı iptal edilemez.", "T") : Exit Sub
            End If
            Button7.Enabled = True
            belge_kaydet(0)
            BFis_Kaydet.Text = XL_ONAYLA
            TextBox7.Enabled = True
            Button10.Enabled = True
        End If
        TextBox9.Focus()
    End Sub

    ''' <summary>İncele: the chosen request opens read only.</summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        belge_duzelt()
        ' Locks only when belge_duzelt actually opened a stored record.
        If KKON.Text <> X_ESKI_KAYIT Then Exit Sub
        Button7.Enabled = False
        BFis_Kaydet.Enabled = False
        XGrid2.GridView1.OptionsBehavior.Editable = False
    End Sub

    ''' <summary>A request opened for viewing gives the approval button back when it is left or another is opened.</summary>
    Private Sub Inceleme_Bitir(sender As Object, e As EventArgs) Handles Button3.Click, Button4.Click, Button8.Click
        BFis_Kaydet.Enabled = True
        XGrid2.GridView1.OptionsBehavior.Editable = True
    End Sub

    Private Sub Button2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Button2.KeyPress
        ' Enter moves focus on and is marked handled so it goes no further.
        If e.KeyChar = Chr(13) Then DGV1.Focus() : e.Handled = True
    End Sub

    Private Sub CC_Combo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CC_Combo.KeyPress
        If e.KeyChar = Chr(13) Then GG_Combo.Focus() : e.Handled = True
    End Sub

    Private Sub GG_Combo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GG_Combo.KeyPress
        If e.KeyChar = Chr(13) Then TextBox9.Focus() : e.Handled = True
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        ' Notes are tied to a stored document id, which a new record does not have yet.
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belgeye Eknot girilemez. Önce belgeyi kaydedin.", "T")
            Exit Sub
        End If
        Dim E_NOT As New EK_NOTLAR
        ' The notes form receives the document number, its id in the Tag and the type, then reads
        ' that document's notes before it is shown.
        E_NOT.TextBox7.Text = TextBox7.Text
        E_NOT.TextBox7.Tag = K_ID.Text
        E_NOT.FTUR.Text = FTUR.Text
        E_NOT.FTUR.Tag = FTUR.Tag
        E_NOT.not_oku()
        E_NOT.ShowDialog()
        TextBox9.Focus()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Shows record information for the depistmas row with this id.
        INFO_GORSER(KUL.tper & "depistmas", "K", 0, Val(K_ID.Text))
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        YARDIM_CAGIR("DEPISTEK.html")
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        ' Hides the date range panel that the suggestion menu items open.
        GroupBox3.Visible = False
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Panel8.Visible = False
    End Sub

End Class
