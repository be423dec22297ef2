Imports eyaz.eyazdll4

Partial Public Class FATURA_ALISB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puan satırı (FATURA_SAT'taki gibi): Label43 carinin önceki puanı, Label45 bu belgenin puanı, Label49
    ''' toplamı, Label50 toplamın para karşılığı (puan × PYTL × PPUAN).
    ''' </summary>
    Private Sub PuanHesaplaGoster()
        KPUAN = PUAN_BUL(CARI)
        Label43.Text = Format(KPUAN, "##,###.#0")
        Label45.Text = Format(PUAN_DUZELT(tablo, CARI), "##,###.#0")
        Label49.Text = Format(Val(V_SIL(Label43.Text)) + Val(V_SIL(Label45.Text)), "##,###.#0")
        Label50.Text = Format(Val(V_SIL(Label49.Text)) * PYTL * PPUAN, "##,###.#0")
    End Sub

    ''' <summary>Barkod / stok kodu kutusu: Enter okunan kodu (TextBox2 miktarıyla) belgeye ekler ve kutuyu boşaltır.</summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar <> ChrW(13) Then Exit Sub
        e.Handled = True
        If Trim(TextBox1.Text) = "" Then Exit Sub
        If Button7.Enabled = False Then SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T") : Exit Sub
        If Val(TextBox2.Text) = 0 Then TextBox2.Text = "1"
        BARKOD_EKLE(Trim(TextBox1.Text))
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
        Label10.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", CARI)
        bilgi_yaz()
    End Sub

    Private Sub TextBox14_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox14.KeyPress
        If e.KeyChar = ChrW(13) Then TextBox1.Focus() : e.Handled = True
    End Sub

End Class
