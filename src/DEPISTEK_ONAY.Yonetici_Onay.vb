Imports eyaz.eyazdll4

''' <summary>
''' The handlers of the manager's approval of warehouse requests: Onayla gives or takes back the
''' manager's approval (a_yononay) of the opened request, a double click opens the chosen request,
''' and the panels' Kapat buttons close them.
''' </summary>
Partial Public Class DEPISTEK_ONAY

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        If Val(K_ID.Text) = 0 Then
            SORU("Uyarı", "Onaylanacak belge seçilmemiş.", "T") : Exit Sub
        End If
        Dim ONAY As Integer = If(Button11.Text = XL_ONAYLA, 1, 0)
        If SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "depistmas SET a_yononay = @ONAY, a_muser = @MUSER, a_mdate = @MDATE WHERE a_id = @ID",
                                         "@ONAY", ONAY, "@MUSER", Val(KUL.KOD), "@MDATE", Now.Date, "@ID", Val(K_ID.Text)) = 0 Then
            SORU("Uyarı", "Belge bulunamadı.", "T") : Exit Sub
        End If
        Button11.Text = If(ONAY = 1, XL_ONAYIPTAL, XL_ONAYLA)
    End Sub

    Private Sub DGV1_DoubleClick(sender As Object, e As EventArgs) Handles DGV1.DoubleClick
        Button4_Click(sender, e)
    End Sub

    Private Sub CC_Combo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CC_Combo.KeyPress
        If e.KeyChar = Chr(13) Then GG_Combo.Focus() : e.Handled = True
    End Sub

    Private Sub GG_Combo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GG_Combo.KeyPress
        If e.KeyChar = Chr(13) Then TextBox9.Focus() : e.Handled = True
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        GroupBox3.Visible = False
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        GroupBox4.Visible = False
    End Sub

End Class
