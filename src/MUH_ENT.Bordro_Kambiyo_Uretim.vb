' Connects text boxes, buttons and labels on the form to two shared routines in genel, each called
' with one text box and the label paired with it. Leaving a box calls genel.DEGER_ATA. Clicking
' the box's button, or pressing F3 in TextBox105 or TextBox106, calls genel.Dugme_Bas with the
' same pair. Pressing Return moves focus along two fixed chains: TextBox94 to 97 to 96 to 99 to
' 98, and TextBox104 to 102 to 103. Each Return step therefore also fires the LostFocus handler of
' the box being left. The handlers keep no state of their own beyond the controls.
Partial Public Class MUH_ENT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every box in these handlers is tied to a single label; its LostFocus handler and any button
    ''' or F3 handler for it pass that same label. A label changed in one handler therefore needs
    ''' the same change in the matching one.
    ''' </summary>
    Private Sub TextBox95_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox95.LostFocus
        genel.DEGER_ATA(TextBox95, Label69)
    End Sub

    Private Sub TextBox94_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox94.KeyDown
        ' Moving focus to TextBox97 makes TextBox94 lose focus, so DEGER_ATA runs for TextBox94
        ' and Label67 before the next box is edited.
        If e.KeyCode = Keys.Return Then
            TextBox97.Focus()
            ' Only Handled is set in this chain; SuppressKeyPress stays False, so the KeyPress
            ' event for Return is still raised, unlike in the TextBox104 chain.
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox94_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox94.LostFocus
        genel.DEGER_ATA(TextBox94, Label67)
    End Sub

    Private Sub TextBox97_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox97.KeyDown
        If e.KeyCode = Keys.Return Then
            TextBox96.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox97_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox97.LostFocus
        genel.DEGER_ATA(TextBox97, Label77)
    End Sub

    Private Sub TextBox96_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox96.KeyDown
        If e.KeyCode = Keys.Return Then
            TextBox99.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox96_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox96.LostFocus
        genel.DEGER_ATA(TextBox96, Label75)
    End Sub

    Private Sub TextBox99_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox99.KeyDown
        If e.KeyCode = Keys.Return Then
            TextBox98.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox99_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox99.LostFocus
        genel.DEGER_ATA(TextBox99, Label85)
    End Sub

    ''' <summary>
    ''' TextBox98 ends the first chain: it has no KeyDown handler, so Return there leaves focus
    ''' where it is.
    ''' </summary>
    Private Sub TextBox98_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox98.LostFocus
        genel.DEGER_ATA(TextBox98, Label83)
    End Sub

    ''' <summary>
    ''' The button works on TextBox101 and Label95, the same pair TextBox101's LostFocus handler
    ''' passes to DEGER_ATA.
    ''' </summary>
    Private Sub SimpleButton19_Click(sender As Object, e As EventArgs) Handles SimpleButton19.Click
        genel.Dugme_Bas(TextBox101, Label95)
    End Sub

    Private Sub SimpleButton18_Click(sender As Object, e As EventArgs) Handles SimpleButton18.Click
        genel.Dugme_Bas(TextBox100, Label91)
    End Sub

    Private Sub TextBox101_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox101.LostFocus
        genel.DEGER_ATA(TextBox101, Label95)
    End Sub

    Private Sub TextBox100_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox100.LostFocus
        genel.DEGER_ATA(TextBox100, Label91)
    End Sub

    Private Sub SimpleButton22_Click(sender As Object, e As EventArgs) Handles SimpleButton22.Click
        genel.Dugme_Bas(TextBox104, Label107)
    End Sub

    Private Sub SimpleButton20_Click(sender As Object, e As EventArgs) Handles SimpleButton20.Click
        genel.Dugme_Bas(TextBox102, Label99)
    End Sub

    Private Sub SimpleButton21_Click(sender As Object, e As EventArgs) Handles SimpleButton21.Click
        genel.Dugme_Bas(TextBox103, Label103)
    End Sub

    Private Sub TextBox104_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox104.KeyDown
        If e.KeyCode = Keys.Return Then
            ' SuppressKeyPress also sets Handled and stops the KeyPress for Return from reaching
            ' the box, so the key only moves focus on to TextBox102.
            e.SuppressKeyPress = True
            e.Handled = True
            TextBox102.Focus()
        End If
    End Sub

    Private Sub TextBox104_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox104.LostFocus
        genel.DEGER_ATA(TextBox104, Label107)
    End Sub

    Private Sub TextBox102_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox102.KeyDown
        If e.KeyCode = Keys.Return Then
            e.SuppressKeyPress = True
            e.Handled = True
            TextBox103.Focus()
        End If
    End Sub

    Private Sub TextBox103_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox103.KeyDown
        If e.KeyCode = Keys.Return Then
            e.SuppressKeyPress = True
            e.Handled = True
            ' Focus stays in TextBox103, so no LostFocus fires here; DEGER_ATA for Label103 runs
            ' only when focus leaves the box some other way.
            TextBox103.Focus()
        End If
    End Sub

    Private Sub TextBox103_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox103.LostFocus
        genel.DEGER_ATA(TextBox103, Label103)
    End Sub

    Private Sub TextBox102_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox102.LostFocus
        genel.DEGER_ATA(TextBox102, Label99)
    End Sub

    Private Sub SimpleButton24_Click(sender As Object, e As EventArgs) Handles SimpleButton24.Click
        genel.Dugme_Bas(TextBox106, Label110)
    End Sub

    Private Sub SimpleButton23_Click(sender As Object, e As EventArgs) Handles SimpleButton23.Click
        genel.Dugme_Bas(TextBox105, Label109)
    End Sub

    Private Sub TextBox106_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox106.KeyDown
        ' F3 gives a keyboard route to the same Dugme_Bas call as SimpleButton24, with the same
        ' TextBox106 and Label110 pair. Handled is not set, so the key still goes on to the box.
        If e.KeyCode = Keys.F3 Then
            genel.Dugme_Bas(TextBox106, Label110)
        End If
    End Sub

    Private Sub TextBox105_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox105.KeyDown
        If e.KeyCode = Keys.F3 Then
            genel.Dugme_Bas(TextBox105, Label109)
        End If
    End Sub

    Private Sub TextBox106_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox106.LostFocus
        genel.DEGER_ATA(TextBox106, Label110)
    End Sub

    Private Sub TextBox105_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox105.LostFocus
        genel.DEGER_ATA(TextBox105, Label109)
    End Sub

    ''' <summary>
    ''' TextBox107 has a button and a LostFocus handler but no Return or F3 key handling.
    ''' </summary>
    Private Sub SimpleButton25_Click(sender As Object, e As EventArgs) Handles SimpleButton25.Click
        genel.Dugme_Bas(TextBox107, Label113)
    End Sub

    Private Sub TextBox46_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox46.TextChanged

    End Sub

    Private Sub TextBox107_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox107.LostFocus
        genel.DEGER_ATA(TextBox107, Label113)
    End Sub

    Private Sub TextBox107_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox107.TextChanged

    End Sub

    ''' <summary>
    ''' These buttons pair box and label in step: SimpleButton33 with TextBox115 and Label122, down
    ''' to SimpleButton30 with TextBox112 and Label119.
    ''' </summary>
    Private Sub SimpleButton33_Click(sender As Object, e As EventArgs) Handles SimpleButton33.Click
        genel.Dugme_Bas(TextBox115, Label122)
    End Sub

    Private Sub SimpleButton32_Click(sender As Object, e As EventArgs) Handles SimpleButton32.Click
        genel.Dugme_Bas(TextBox114, Label121)
    End Sub

    Private Sub SimpleButton31_Click(sender As Object, e As EventArgs) Handles SimpleButton31.Click
        genel.Dugme_Bas(TextBox113, Label120)
    End Sub

    Private Sub SimpleButton30_Click(sender As Object, e As EventArgs) Handles SimpleButton30.Click
        genel.Dugme_Bas(TextBox112, Label119)
    End Sub

    Private Sub SimpleButton26_Click(sender As Object, e As EventArgs) Handles SimpleButton26.Click
        genel.Dugme_Bas(TextBox108, Label116)
    End Sub

    Private Sub TextBox108_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox108.LostFocus
        genel.DEGER_ATA(TextBox108, Label116)
    End Sub
End Class
