Imports eyaz
Imports eyaz.eyazdll4

' The automatic order button and the given-order grid's stock code button of the order suggestion
' form, as the form's own buttons and its twin's grid (DEPO_TRANS) do.
Partial Public Class SIPARIS_AV

    ''' <summary>Otomatik Sipariş Oluştur: every listed line goes to the given order, which is written at once (Tümünü Seç, Seçilenleri Listeye At, Verilen Sipariş Oluştur).</summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        If XDG1.RowCount = 0 Then SORU("Uyarı", "Listelenmiş sipariş satırı yok.", "T") : Exit Sub
        Button8.PerformClick()
        Button4.PerformClick()
        Button1.PerformClick()
    End Sub

    ''' <summary>The stock code button of a given-order line: the stock picked in STOK_Y fills the line at its purchase price and VAT.</summary>
    Private Sub XDG2_XGrid_But_Click(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles XDG2.XGrid_But_Click
        If XDG2.GridView1.FocusedColumn Is Nothing OrElse XDG2.GridView1.FocusedColumn.Name <> "skod" Then Exit Sub
        Dim SATIR As Integer = XDG2.Sec_Sat
        If SATIR < 0 Then Exit Sub
        Dim F As New STOK_Y
        F.ShowDialog()
        Dim KOD As String = F.KOD
        F.Dispose()
        If KOD = "" Then Exit Sub
        Dim SB As New STOK_BILGI
        If Not SB.BUL(KOD) Then Exit Sub
        With XDG2.GridView1
            .SetRowCellValue(SATIR, "sid", SB.SKART.S00_id)
            .SetRowCellValue(SATIR, "skod", SB.SKART.S01_kod)
            .SetRowCellValue(SATIR, "sadi", SB.SKART.S02_adi)
            .SetRowCellValue(SATIR, "sbrm", SB.SKART.S03_birim)
            .SetRowCellValue(SATIR, "sfiyat", SB.SKART.S05_afiyat)
            .SetRowCellValue(SATIR, "skdvo", SB.SKART.S07_alkdvor)
        End With
        KALEM_HESAPLA(SATIR, "H")
    End Sub

    ''' <summary>F3 in the stock code cell opens the same stock list as its button.</summary>
    Private Sub XDG2_XGrid_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles XDG2.XGrid_Text_KeyDown
        If e.KeyCode = Keys.F3 Then XDG2_XGrid_But_Click(sender, Nothing)
    End Sub

End Class
