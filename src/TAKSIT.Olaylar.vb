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

End Class
