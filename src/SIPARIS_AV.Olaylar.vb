Imports eyaz.eyazdll4

Partial Public Class SIPARIS_AV

    ''' <summary>Cari hesap seçimi (Label6 "Cari Hesap"): kod TextBox3'e, id Tag'ine, adı Label4'e.</summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim XFRM As New CARI_Y
        XFRM.ShowDialog()
        If XFRM.KOD <> "" Then TextBox3.Text = XFRM.KOD : TextBox3.Tag = XFRM.ID : Label4.Text = XFRM.ADI
        XFRM.Dispose()
        TextBox3.Focus()
    End Sub

    Private Sub TextBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.F3 Then Button7_Click(sender, e)
    End Sub

    ''' <summary>Elle yazılan cari kodu id'ye (Tag) ve ada (Label4) çözülür, TextBox7 ve TextBox5 gibi.</summary>
    Private Sub TextBox3_LostFocus(sender As Object, e As EventArgs) Handles TextBox3.LostFocus
        TextBox3.Tag = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox3.Text)
        Label4.Text = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_adi", TextBox3.Text)
    End Sub

    ''' <summary>"(+) Tümünü Seç": sipariş listesinin (XDG1) bütün satırları seçilir.</summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        XDG1.GridView1.SelectAll()
    End Sub

    ''' <summary>"(-) Tümünü Bırak": seçim kaldırılır.</summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        XDG1.GridView1.ClearSelection()
    End Sub

    ''' <summary>Miktar, fiyat, KDV ya da iskonto değişince satır yeniden hesaplanır (KALEM_HESAPLA).</summary>
    Private Sub XDG2_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XDG2.XGrid_CellValueChanged
        Select Case e.Column.FieldName
            Case "smik", "sfiyat", "skdvo", "sisko", "sisko1", "sisko2", "sisko3", "sisko4", "sisko5", "sgisko"
                KALEM_HESAPLA(e.RowHandle, "H")
        End Select
    End Sub

    ''' <summary>Delete seçili satırı verilecek sipariş listesinden çıkarır.</summary>
    Private Sub XDG2_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XDG2.XGrid_KeyDown
        If e.KeyCode <> Keys.Delete OrElse XDG2.RowCount = 0 Then Exit Sub
        If MKUTU("Seçilen satır listeden çıkarılsın mı?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        XDG2.GridView1.DeleteRow(XDG2.X_Secili_Satir)
    End Sub
End Class
