' Handlers on the STOK form tidy typed text and run a stock count. Leaving the barcode box sets
' the barcode type from its length, keystrokes in two boxes pass through filtre_s, and clicking
' either count label recalculates stock for the record in K_ID.
Imports eyaz

Partial Public Class STOK
    Inherits System.Windows.Forms.Form

    Private Sub TextBox41_LostFocus(sender As Object, e As EventArgs) Handles TextBox41.LostFocus
        TextBox41.Text = TextBox41.Text.Replace("'", "´")

        ' Lengths not matched below, such as 7 or 12, leave C_BARKOD unchanged; a 13-character
        ' code gives EAN13.
        If Len(TextBox41.Text) = 4 Then
            C_BARKOD.Text = "PLU"
        End If

        If Len(TextBox41.Text) = 5 Or Len(TextBox41.Text) = 6 Then
            C_BARKOD.Text = "TERAZİ"
        End If

        If Len(TextBox41.Text) = 8 Then
            C_BARKOD.Text = "EAN8"
        End If

        If Len(TextBox41.Text) = 13 Then
            C_BARKOD.Text = "EAN13"
        End If
        If Len(TextBox41.Text) = 14 Then
            C_BARKOD.Text = "EAN14"
        End If
    End Sub

    Private Sub TextBox13_LostFocus(sender As Object, e As EventArgs) Handles TextBox13.LostFocus
        TextBox13.Text = TextBox13.Text.Replace("'", "´")
    End Sub

    Private Sub TextBox73_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox73.KeyPress
        ' Enter moves focus and is swallowed whatever filtre_s returns afterwards.
        If e.KeyChar = Chr(13) Then
            ComboBox1.Focus()
            e.Handled = True
        End If
        If filtre_s(TextBox73, e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox74_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox74.KeyPress
        If filtre_s(TextBox74, e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub Label9_Click(sender As System.Object, e As System.EventArgs) Handles L_Top_Kalan.Click, Label9.Click

        ' Val yields 0 for empty or non-numeric text, so no count runs without an ID.
        If Val(K_ID.Text) = 0 Then
            Exit Sub
        End If

        ' Only "A" selects stok_hesapla_ANA; any other value uses stok_hesapla.
        If Label84.Text = "A" Then
            stok_hesapla_ANA(CLng(Val(K_ID.Text)))
        Else
            stok_hesapla(CLng(Val(K_ID.Text)))

        End If
        SORU("Bilgi", "Stok sayımı tamamlandı", "T")
        TextBox1.Focus()
    End Sub
End Class
