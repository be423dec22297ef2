' Handles the button that rebuilds the instalment plan in the grid. It reads the debt total, down
' payment and instalment count from the form and stops with a warning if payments exist, the debt
' is not positive or the count is not positive. It then clears the grid, calls SATIR_EKLE with the
' count, and hands over to TAKSIT_BOL_GUN or TAKSIT_BOL_GUN_SAY depending on which radio button is
' checked.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports eyaz.eyazdll4

Partial Public Class TAKSIT
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim BORC As Double = Val(V_SIL(L_BORC_TOPLAMI.Text))
        Dim TAKSIT_TUTARI As Double = TN_TakTut.D_Deger
        TAKSIT_TUTARI = kurus(TAKSIT_TUTARI, 2)
        Dim PESIN As Double = TN_Pesin.D_Deger

        Dim TAK_SAYI As Long = TN_TakSay.L_Deger
        If TAKSIT_TUTARI = 0 Then
            If TAK_SAYI <> 0 Then
                TAKSIT_TUTARI = (BORC - PESIN) / TAK_SAYI

            End If
        End If
        TAKSIT_TUTARI = kurus(TAKSIT_TUTARI, 2)
        ' Checked before the other validations, so a plan with payments is refused even when every
        ' other input is valid.
        If Val(V_SIL(L_Odeme_Top.Text)) <> 0 Then
            SORU("Uyarı", "Ödeme yapılmış plan değiştirilemez. Önce ödemeleri iptal edin.", "T")
            Exit Sub
        End If

        ' Non-numeric text becomes 0 here, so it later fails the positive-interval check.
        TextBox2.Text = Val(TextBox2.Text)

        If BORC <= 0 Then
            SORU("Uyarı", "Borç tutarı taksitlendirilemez. ", "T")
            TN_TakSay.Focus()
            Exit Sub
        End If
        If TAK_SAYI <= 0 Then
            SORU("Uyarı", "Taksit sayısı belirtilmemiş", "T")
            TN_TakSay.Focus()
            Exit Sub
        End If

        If RadioButton1.Checked = True Then


            ' Old rows go first, so the added rows replace the plan rather than extend it.
            XGrid1.GridView1.SelectAll()
            XGrid1.GridView1.DeleteSelectedRows()


            SATIR_EKLE(CInt(TN_TakSay.L_Deger))

            TAKSIT_BOL_GUN()

        ElseIf RadioButton2.Checked = True Then

            ' Checked before the grid is cleared, so a bad interval leaves the existing rows
            ' untouched.
            If Val(TextBox2.Text) <= 0 Then
                SORU("Uyarı", "Gün aralığı belirtilmemiş", "T")
                TextBox2.Focus()
                Exit Sub
            End If

            XGrid1.GridView1.SelectAll()
            XGrid1.GridView1.DeleteSelectedRows()


            SATIR_EKLE(CInt(TN_TakSay.L_Deger))

            TAKSIT_BOL_GUN_SAY()

        Else

            Exit Sub

        End If


    End Sub


End Class
