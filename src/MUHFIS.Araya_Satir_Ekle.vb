Imports eyaz.eyazdll4

Partial Public Class MUHFIS

    ''' <summary>
    ''' Araya Satır Ekle (and Shift+Insert in the lines): puts an empty line after the chosen one of a
    ''' saved, unapproved voucher (genel.Araya_Satir_Ekle on muhdet), reloads the voucher and keeps the
    ''' chosen line selected, as SIPARIS.Barkod_Okuma (ArayaSatirEkle) does for an order.
    ''' </summary>
    Private Sub ArayaSatırEkleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArayaSatırEkleToolStripMenuItem.Click
        Dim SSR_NO As Long = 0
        Dim X_Secili_Row As Integer = 0

        If XGrid1.Rows.Count <= 1 Then Exit Sub
        If KKON.Text = X_YENI_KAYIT Then Exit Sub
        If Button7.Enabled Then
            SSR_NO = NULN(XGrid1, XGrid1.X_Secili_Satir, "sirano")
            Call Araya_Satir_Ekle(KUL.tper & "muhdet", SSR_NO, Val(FTUR.Tag), Val(K_ID.Text))
            Try
                X_Secili_Row = XGrid1.X_Secili_Satir
            Catch ex As Exception
                X_Secili_Row = 0
            End Try
            Call muhasebe_fisi(Val(FTUR.Tag), Val(K_ID.Text))
            Try
                XGrid1.GridView1.ClearSelection()
                XGrid1.X_Secili_Satir = X_Secili_Row
                XGrid1.Focus()
                XGrid1.GridView1.SelectRow(X_Secili_Row)
            Catch ex As Exception
            End Try
        End If
    End Sub
End Class
