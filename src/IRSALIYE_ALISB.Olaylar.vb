Imports eyaz
Imports eyaz.eyazdll4

' Line entry of the quick purchase waybill: the barcode box, its quantity,
' the supplier's code and the lines grid, as on its twin FATURA_ALISB; T_kalem_ekle writes a new
' line, T_kalem_duzelt a changed one.
Partial Public Class IRSALIYE_ALISB

    ''' <summary>The grid row that takes the next line: the last one while it is empty, else a new one.</summary>
    Private Function Bos_Satir() As Integer
        Dim S As Integer = TGrid1.DGV.Rows.Count - 1
        If S >= 0 AndAlso Val(TGrid1.DGV.Item("sid", S).Value & "") = 0 Then Return S
        Return TGrid1.DGV.Rows.Add()
    End Function

    ''' <summary>Barkod / stok kodu kutusu: Enter okunan kodu (TextBox2 miktarıyla) belgeye ekler ve kutuyu boşaltır.</summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar <> ChrW(13) Then Exit Sub
        e.Handled = True
        If Trim(TextBox1.Text) = "" Then Exit Sub
        If Button7.Enabled = False Then SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T") : Exit Sub
        If Val(TextBox2.Text) = 0 Then TextBox2.Text = "1"
        T_kalem_ekle(Bos_Satir(), Trim(TextBox1.Text), Val(TextBox2.Text))
        TextBox1.Text = "" : TextBox2.Text = "1"
        TextBox1.Focus()
    End Sub

    ''' <summary>Miktar kutusu: yalnız sayı; Enter barkod kutusuna döner.</summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = ChrW(13) Then TextBox1.Focus() : e.Handled = True : Exit Sub
        If filtre_s(TextBox2, e.KeyChar) = False Then e.Handled = True
    End Sub

    ''' <summary>Cari kodu: koddan cari bulunur (CARI, başlık); Enter barkoda geçer.</summary>
    Private Sub TextBox14_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox14.LostFocus
        Dim ID As Long = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox14.Text))
        If ID = 0 Then Exit Sub
        CARI = ID
        TextBox14.Tag = Trim(Str(CARI))
        bilgi_yaz()
    End Sub

    Private Sub TextBox14_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox14.KeyPress
        If e.KeyChar = ChrW(13) Then TextBox1.Focus() : e.Handled = True
    End Sub

    ''' <summary>Leaving a cell of the lines grid: a stock code typed on an empty row adds the line, a changed code, amount, price, VAT or discount rewrites it.</summary>
    Private Sub TGrid1_xEYAZ_Aktif_Hucre_Degisti(sender As Object, e As EventArgs, Bir_Onceki_Hucre As DataGridViewCell) Handles TGrid1.xEYAZ_Aktif_Hucre_Degisti
        If Button7.Enabled = False Then Exit Sub
        Dim Satir As Integer = Bir_Onceki_Hucre.RowIndex
        Dim Kolon As String = TGrid1.DGV.Columns(Bir_Onceki_Hucre.ColumnIndex).Name
        Dim KOD As String = Trim(TGrid1.DGV.Item("skod", Satir).Value & "")
        If KOD = "" Then Exit Sub
        If Val(TGrid1.DGV.Item("sid", Satir).Value & "") = 0 Then
            If Kolon = "skod" Then T_kalem_ekle(Satir, KOD, 1)
        ElseIf Kolon = "skod" OrElse Kolon = "smik" OrElse Kolon = "sfiyat" OrElse Kolon = "skdvo" OrElse Kolon = "sisko" Then
            T_kalem_duzelt(Satir, KOD)
        End If
    End Sub

End Class
