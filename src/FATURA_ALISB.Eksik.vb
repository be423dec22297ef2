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

End Class
