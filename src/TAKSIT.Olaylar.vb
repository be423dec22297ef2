Imports eyaz.eyazdll4

''' <summary>
''' The handlers of the instalment plan: the down payment's cash box or bank is picked by its kind
''' (ComboBox2: none, cash, bank) into L_BanKas, and an edited instalment line totals the plan again.
''' </summary>
Partial Public Class TAKSIT

    Private Sub BT_Bul_Click(sender As Object, e As EventArgs) Handles BT_Bul.Click
        If ComboBox2.SelectedIndex <= 0 Then Exit Sub
        Dim TABLO As String = If(ComboBox2.SelectedIndex = 1, "kasa", "banka")
        Dim FRM As New A_YARDIM
        FRM.YUKLE(If(ComboBox2.SelectedIndex = 1, "KASA_Y", "BANKA_Y"))
        FRM.ShowDialog()
        If FRM.KOD <> "" Then
            L_BanKas.Tag = Val(VT_BILGI(KUL.tfrm & TABLO, "a_kod", "a_id", FRM.KOD))
            L_BanKas.Text = FRM.ADI
        End If
        FRM.Dispose()
    End Sub

    ''' <summary>Another kind of down payment drops the cash box or bank chosen for the former one.</summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        If Not ComboBox2.Focused Then Exit Sub
        L_BanKas.Tag = 0
        L_BanKas.Text = ""
    End Sub

    Private Sub XGrid1_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanged
        If SW Then Exit Sub
        Toplam_Hesapla()
    End Sub

    ''' <summary>Peşinat, tarihi, vade farkı, taksit sayısı ya da tutarı değişince toplamlar ve ortalama vade yeniden hesaplanır.</summary>
    Private Sub Pesin_LostFocus(sender As Object, e As EventArgs) Handles TN_Pesin.xEYAZ_LostFocus, TbTarih2.xEYAZ_LostFocus, L_Vade_Farki.LostFocus, TN_TakSay.xEYAZ_LostFocus, TN_TakTut.xEYAZ_LostFocus
        If sender Is L_Vade_Farki Then L_Vade_Farki.Text = Format(Val(V_SIL(L_Vade_Farki.Text)), "###,###.00")
        If XGrid1.RowCount > 0 Then Toplam_Hesapla()
    End Sub

    ''' <summary>Peşinat tutarı: yalnız sayı (TextBox2 gibi); Enter taksit tutarına geçer.</summary>
    Private Sub TN_Pesin_xEYAZ_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TN_Pesin.xEYAZ_KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        If filtre_s(TN_Pesin.TextBox1, e.KeyChar) = False Then e.Handled = True
    End Sub

    ''' <summary>Taksit ızgarası: Insert satır ekler, Delete seçili taksidi siler (ödenmiş taksit silinmez); toplamlar yenilenir.</summary>
    Private Sub XGrid1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_KeyDown
        If e.KeyCode = Keys.Insert Then
            SATIR_EKLE(1)
            e.Handled = True
        ElseIf e.KeyCode = Keys.Delete AndAlso XGrid1.RowCount > 0 Then
            e.Handled = True
            Dim S As Integer = XGrid1.X_Secili_Satir
            If NULD(XGrid1, S, "a_odenen") <> 0 Then SORU("Uyarı", "Ödeme yapılmış taksit silinemez. Önce ödemeleri iptal edin.", "T") : Exit Sub
            SW = True
            XGrid1.GridView1.DeleteRow(S)
            SW = False
            Toplam_Hesapla()
        End If
    End Sub
End Class
