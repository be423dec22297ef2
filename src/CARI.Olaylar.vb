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
    ''' <summary>
    ''' 1. / 2. kefil: "..." cari listesini açar; seçilen carinin kimlik no, adı, telefonları, adresi ve nüfus bilgileri
    ''' o kefilin kutularına yazılır (kart kaydında a_kef1_* / a_kef2_* olur).
    ''' </summary>
    Private Sub Kefil_Click(sender As Object, e As EventArgs) Handles SimpleButton11.Click, SimpleButton12.Click
        Dim YAR As New CARI_Y
        YAR.ShowDialog()
        Dim KOD As String = YAR.KOD
        YAR.Dispose()
        If KOD = "" Then Exit Sub
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_tckimlik, a_adi, a_ftel, a_fgsm, a_fadres1, a_fadres2, a_fadres3, a_baba, a_ana, a_dogyer, a_dogtar FROM " &
            KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", KOD)
        If DT.Rows.Count = 0 Then Exit Sub
        Dim Birinci As Boolean = (sender Is SimpleButton11)
        Dim Kutular() As TextBox = If(Birinci, {TextBox66, TextBox67, TextBox68, TextBox69, TextBox70, TextBox71, TextBox72, TextBox80, TextBox81, TextBox82},
                                     {TextBox73, TextBox74, TextBox75, TextBox76, TextBox77, TextBox78, TextBox79, TextBox83, TextBox84, TextBox85})
        Dim Alanlar() As String = {"a_tckimlik", "a_adi", "a_ftel", "a_fgsm", "a_fadres1", "a_fadres2", "a_fadres3", "a_baba", "a_ana", "a_dogyer"}
        For i As Integer = 0 To Alanlar.Length - 1
            Kutular(i).Text = NULA(DT, 0, Alanlar(i))
        Next
        Dim Tarih As eyaz.TbTarih = If(Birinci, TbTarih3, TbTarih4)
        If Not IsDBNull(DT.Rows(0)("a_dogtar")) Then Tarih.TextBox1.Text = CDate(DT.Rows(0)("a_dogtar")).ToString("dd.MM.yyyy")
    End Sub

    ''' <summary>"Form Tanımı": the form's controls and their properties (eyaz.Ozellik), as the sales invoice's link opens them.</summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim SEC_POP As New eyaz.Ozellik
        SEC_POP.MdiParent = genel.F_ANA
        SEC_POP.F = Me
        SEC_POP.Show()
    End Sub
End Class
