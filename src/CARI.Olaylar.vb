Imports eyaz.eyazdll4

Partial Public Class CARI

    ''' <summary>Özel grup (1)-(4) seçimi: G1-G4 kutularının yanındaki "..." CARIGRP listesini açar (rapor_fatura'daki gibi).</summary>
    Private Sub OzelGrup_Click(sender As Object, e As EventArgs) Handles Button50.Click, Button51.Click, Button52.Click, Button53.Click
        Dim Butonlar() As Object = {Button50, Button51, Button52, Button53}
        Dim Kutular() As TextBox = {G1, G2, G3, G4}
        Dim N As Integer = Array.IndexOf(Butonlar, sender)
        Dim XFRM As New CARIGRP
        XFRM.KOD = ""
        XFRM.Tag = CStr(N + 1)
        XFRM.Text = "Cari Hesap Grupları (" & (N + 1) & ")"
        XFRM.ShowDialog()
        If XFRM.KOD <> "" Then Kutular(N).Text = XFRM.KOD
        XFRM.Dispose()
        Kutular(N).Focus()
    End Sub

    ''' <summary>Muh Hesap Oluştur: MUH_TEXT'e yazılan kodla cari adında muhasebe alt hesabı açılır, kart kaydında a_hpid olur.</summary>
    Private Sub SimpleButton9_Click(sender As Object, e As EventArgs) Handles SimpleButton9.Click
        If Trim(MUH_TEXT.Text) = "" Or Trim(TextBox2.Text) = "" Then
            SORU("Uyarı", "Muhasebe hesap kodu ve cari adı yazılmalıdır.", "T")
            MUH_TEXT.Focus()
            Exit Sub
        End If
        Dim ID As Integer = Muh_Hesap_Olustur(Trim(MUH_TEXT.Text), Trim(TextBox2.Text))
        If ID = 0 Then Exit Sub
        MUH_TEXT.Tag = ID
        MUH_L2.Text = Trim(TextBox2.Text)
    End Sub
End Class
