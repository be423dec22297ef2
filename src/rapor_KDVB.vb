' Handles keyboard entry and number presentation for the rapor_KDVB form. The KeyPress handlers
' pass each typed character to filtre_s and turn Enter into a fixed focus chain from T65 to T91,
' switching the TabControl page at two points on the way. The GotFocus handlers pass box text
' through V_SIL, and for T7 to T21, T28, T29 and T31 replace it with a value computed from other
' boxes. The LostFocus handlers rewrite the text with a grouped two-decimal format. Computed
' totals read other boxes' current text when focus arrives, so their results depend on the order
' in which the user visits the boxes.
Imports eyaz.eyazdll4

Partial Public Class rapor_KDVB
    Inherits Form


    ''' <summary>
    ''' Each filtered handler runs filtre_s first and then checks for Enter. A rejected character is
    ''' swallowed. Enter is swallowed whatever filtre_s returned, so the TextBox never receives it,
    ''' and focus moves to the next box in the chain.
    ''' </summary>
    Private Sub T65_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T65.KeyPress
        If Not filtre_s(T65, e.KeyChar) Then
            e.Handled = True
        End If
        ' Setting Handled again here is what swallows Enter when filtre_s accepted it. If this
        ' block were removed, Enter would reach the TextBox and focus would stay put.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T66_1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The _1 and _2 boxes in this part of the chain have no filtre_s call, so every character is
    ''' accepted. Enter only moves on: T66_1 goes to T66_2, then to T66, and from there the filtered
    ''' boxes continue.
    ''' </summary>
    Private Sub T66_1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T66_1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T66_2.Focus()
        End If
    End Sub

    Private Sub T66_2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T66_2.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T66.Focus()
        End If
    End Sub

    Private Sub T66_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T66.KeyPress
        If Not filtre_s(T66, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T67.Focus()
        End If
    End Sub
    Private Sub T67_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T67.KeyPress
        If Not filtre_s(T67, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T68.Focus()
        End If
    End Sub

    Private Sub T68_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T68.KeyPress
        If Not filtre_s(T68, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T69.Focus()
        End If
    End Sub

    Private Sub T69_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T69.KeyPress
        If Not filtre_s(T69, e.KeyChar) Then
            e.Handled = True
        End If
        ' This switch runs on every key press in T69, including characters that filtre_s rejects,
        ' and it runs before the Enter check. TabPages.Item(4) is the fifth page (zero-based
        ' index) and throws ArgumentOutOfRangeException if the TabControl has fewer pages.
        TabControl1.SelectedTab = TabControl1.TabPages.Item(4)

        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            ' T70_1 is focused only after the page change above. Focus on a control sitting on a
            ' page that is not shown would not take visibly.
            T70_1.Focus()
        End If
    End Sub

    Private Sub T70_1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T70_1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T70_2.Focus()
        End If
    End Sub

    Private Sub T70_2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T70_2.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T70.Focus()
        End If
    End Sub

    Private Sub T70_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T70.KeyPress
        If Not filtre_s(T70, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T71.Focus()
        End If
    End Sub

    Private Sub T71_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T71.KeyPress
        If Not filtre_s(T71, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T72_1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' T72_1 follows the same unfiltered pattern as T66_1 and T70_1: Enter goes to T72_2, then to
    ''' T72.
    ''' </summary>
    Private Sub T72_1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T72_1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T72_2.Focus()
        End If
    End Sub

    Private Sub T72_2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T72_2.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T72.Focus()
        End If
    End Sub

    Private Sub T72_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T72.KeyPress
        If Not filtre_s(T72, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T73.Focus()
        End If
    End Sub

    Private Sub T73_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T73.KeyPress
        If Not filtre_s(T73, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T74_1.Focus()
        End If
    End Sub

    Private Sub T74_1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T74_1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T74_2.Focus()
        End If
    End Sub

    Private Sub T74_2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T74_2.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T74.Focus()
        End If
    End Sub

    Private Sub T74_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T74.KeyPress
        If Not filtre_s(T74, e.KeyChar) Then
            e.Handled = True
        End If

        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T75.Focus()
        End If
    End Sub
    Private Sub T75_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T75.KeyPress
        If Not filtre_s(T75, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T76_1.Focus()
        End If
    End Sub

    Private Sub T76_1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T76_1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T76_2.Focus()
        End If
    End Sub

    Private Sub T76_2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T76_2.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T76.Focus()
        End If
    End Sub

    Private Sub T76_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T76.KeyPress
        If Not filtre_s(T76, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T77.Focus()
        End If
    End Sub
    Private Sub T77_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T77.KeyPress
        If Not filtre_s(T77, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T78_1.Focus()
        End If
    End Sub

    Private Sub T78_1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T78_1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T78_2.Focus()
        End If
    End Sub

    Private Sub T78_2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T78_2.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T78.Focus()
        End If
    End Sub

    Private Sub T78_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T78.KeyPress
        If Not filtre_s(T78, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T79.Focus()
        End If
    End Sub
    Private Sub T79_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T79.KeyPress
        If Not filtre_s(T79, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T80.Focus()
        End If
    End Sub

    Private Sub T80_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T80.KeyPress
        If Not filtre_s(T80, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T81.Focus()
        End If
    End Sub

    Private Sub T81_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T81.KeyPress
        If Not filtre_s(T81, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T82.Focus()
        End If
    End Sub

    Private Sub T82_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T82.KeyPress
        If Not filtre_s(T82, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T83.Focus()
        End If
    End Sub

    Private Sub T83_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T83.KeyPress
        If Not filtre_s(T83, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            ' Unlike T69, the page change here happens only on Enter, just before focus moves to
            ' T84_1. Item(5) is the sixth page.
            TabControl1.SelectedTab = TabControl1.TabPages.Item(5)

            T84_1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' From T84 onward the _1 boxes are filtered by filtre_s like the main boxes. There is no _2
    ''' step, so Enter goes straight from T84_1 to T84, and likewise from T86_1 and T88_1.
    ''' </summary>
    Private Sub T84_1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T84_1.KeyPress
        If Not filtre_s(T84_1, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T84.Focus()
        End If
    End Sub

    Private Sub T84_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T84.KeyPress
        If Not filtre_s(T84, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T85.Focus()
        End If
    End Sub

    Private Sub T85_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T85.KeyPress
        If Not filtre_s(T85, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T86_1.Focus()
        End If
    End Sub

    Private Sub T86_1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T86_1.KeyPress
        If Not filtre_s(T86_1, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T86.Focus()
        End If
    End Sub

    Private Sub T86_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T86.KeyPress
        If Not filtre_s(T86, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T87.Focus()
        End If
    End Sub

    Private Sub T87_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T87.KeyPress
        If Not filtre_s(T87, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T88_1.Focus()
        End If
    End Sub

    Private Sub T88_1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T88_1.KeyPress
        If Not filtre_s(T88_1, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T88.Focus()
        End If
    End Sub

    Private Sub T88_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T88.KeyPress
        If Not filtre_s(T88, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T89.Focus()
        End If
    End Sub

    Private Sub T89_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T89.KeyPress
        If Not filtre_s(T89, e.KeyChar) Then
            e.Handled = True
        End If

        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T90.Focus()
        End If
    End Sub
    Private Sub T90_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T90.KeyPress
        If Not filtre_s(T90, e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            T91.Focus()
        End If
    End Sub
    ''' <summary>
    ''' T91 ends the chain and has no Enter branch. Enter is suppressed only if filtre_s rejects it;
    ''' otherwise it reaches the TextBox.
    ''' </summary>
    Private Sub T91_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T91.KeyPress
        If Not filtre_s(T91, e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' On entering T7, T7 is filled with kurus(kurus(T6, 2) × (1 + T6_1 / 100) − T6, 2), so
    ''' anything typed in T7 is replaced. T6 is rewritten through V_SIL first, because Val stops at
    ''' the first character it cannot parse: "1,234.50" would read as 1.
    ''' </summary>
    Private Sub T7_GotFocus(sender As Object, e As EventArgs) Handles T7.GotFocus
        T6.Text = V_SIL(T6.Text)
        T7.Text = V_SIL(T7.Text)
        ' Worked example: T6 = 1000 and T6_1 = 18, taking kurus(1000, 2) as 1000. That gives 1000
        ' × 1.18 − 1000 = 180, and 180 is then passed to kurus with 2. An empty or non-numeric
        ' T6_1 gives Val 0, which yields 0.
        T7.Text = kurus(kurus(Val(T6.Text), 2) * (1 + (Val(T6_1.Text) / 100)) - Val(T6.Text), 2)
    End Sub
    ''' <summary>
    ''' Formats T6 as well as T7, so T6 is only shown grouped once T7 loses focus. With "###,###.00"
    ''' and comma grouping, 1234.5 shows as "1,234.50". Zero shows as ".00" and 0.5 as ".50",
    ''' because # prints no leading zero. The separators follow the current culture.
    ''' </summary>
    Private Sub T7_LostFocus(sender As Object, e As EventArgs) Handles T7.LostFocus
        T7.Text = Format(Val(T7.Text), "###,###.00")
        T6.Text = Format(Val(T6.Text), "###,###.00")
    End Sub
    ''' <summary>
    ''' T9, T11 and T13 repeat the T7 pair of handlers with T8/T8_1, T10/T10_1 and T12/T12_1.
    ''' </summary>
    Private Sub T9_GotFocus(sender As Object, e As EventArgs) Handles T9.GotFocus
        T8.Text = V_SIL(T8.Text)
        T9.Text = V_SIL(T9.Text)
        T9.Text = kurus(kurus(Val(T8.Text), 2) * (1 + (Val(T8_1.Text) / 100)) - Val(T8.Text), 2)
    End Sub
    Private Sub T9_LostFocus(sender As Object, e As EventArgs) Handles T9.LostFocus
        T9.Text = Format(Val(T9.Text), "###,###.00")
        T8.Text = Format(Val(T8.Text), "###,###.00")
    End Sub
    Private Sub T11_GotFocus(sender As Object, e As EventArgs) Handles T11.GotFocus
        T10.Text = V_SIL(T10.Text)
        T11.Text = V_SIL(T11.Text)
        T11.Text = kurus(kurus(Val(T10.Text), 2) * (1 + (Val(T10_1.Text) / 100)) - Val(T10.Text), 2)
    End Sub
    Private Sub T11_LostFocus(sender As Object, e As EventArgs) Handles T11.LostFocus
        T11.Text = Format(Val(T11.Text), "###,###.00")
        T10.Text = Format(Val(T10.Text), "###,###.00")
    End Sub
    Private Sub T13_GotFocus(sender As Object, e As EventArgs) Handles T13.GotFocus
        T12.Text = V_SIL(T12.Text)
        T13.Text = V_SIL(T13.Text)
        T13.Text = kurus(kurus(Val(T12.Text), 2) * (1 + (Val(T12_1.Text) / 100)) - Val(T12.Text), 2)
    End Sub
    Private Sub T13_LostFocus(sender As Object, e As EventArgs) Handles T13.LostFocus
        T13.Text = Format(Val(T13.Text), "###,###.00")
        T12.Text = Format(Val(T12.Text), "###,###.00")
    End Sub
    Private Sub T15_GotFocus(sender As Object, e As EventArgs) Handles T15.GotFocus
        T14.Text = V_SIL(T14.Text)
        T15.Text = V_SIL(T15.Text)
        ' Here the percentage is T14_1 minus T14_2 instead of a single box. For example, T14 =
        ' 500, T14_1 = 18 and T14_2 = 8 give a rate of 10, so 500 × 1.10 − 500 = 50 (taking
        ' kurus(500, 2) as 500). If T14_2 exceeds T14_1, the rate is negative and the result is
        ' below zero.
        T15.Text = kurus(kurus(Val(T14.Text), 2) * (1 + (Val(Val(T14_1.Text) - Val(T14_2.Text)) / 100)) - Val(T14.Text), 2)
    End Sub

    Private Sub T15_LostFocus(sender As Object, e As EventArgs) Handles T15.LostFocus
        T15.Text = Format(Val(T15.Text), "###,###.00")
        T14.Text = Format(Val(T14.Text), "###,###.00")
    End Sub
    ''' <summary>
    ''' T17, T19 and T21 follow the T15 pattern with their own _1 and _2 boxes.
    ''' </summary>
    Private Sub T17_GotFocus(sender As Object, e As EventArgs) Handles T17.GotFocus
        T16.Text = V_SIL(T16.Text)
        T17.Text = V_SIL(T17.Text)
        T17.Text = kurus(kurus(Val(T16.Text), 2) * (1 + (Val(Val(T16_1.Text) - Val(T16_2.Text)) / 100)) - Val(T16.Text), 2)
    End Sub
    Private Sub T17_LostFocus(sender As Object, e As EventArgs) Handles T17.LostFocus
        T17.Text = Format(Val(T17.Text), "###,###.00")
        T16.Text = Format(Val(T16.Text), "###,###.00")
    End Sub
    Private Sub T19_GotFocus(sender As Object, e As EventArgs) Handles T19.GotFocus
        T18.Text = V_SIL(T18.Text)
        T19.Text = V_SIL(T19.Text)
        T19.Text = kurus(kurus(Val(T18.Text), 2) * (1 + (Val(Val(T18_1.Text) - Val(T18_2.Text)) / 100)) - Val(T18.Text), 2)
    End Sub
    Private Sub T19_LostFocus(sender As Object, e As EventArgs) Handles T19.LostFocus
        T19.Text = Format(Val(T19.Text), "###,###.00")
        T18.Text = Format(Val(T18.Text), "###,###.00")
    End Sub
    Private Sub T21_GotFocus(sender As Object, e As EventArgs) Handles T21.GotFocus
        T20.Text = V_SIL(T20.Text)
        T21.Text = V_SIL(T21.Text)
        T21.Text = kurus(kurus(Val(T20.Text), 2) * (1 + (Val(Val(T20_1.Text) - Val(T20_2.Text)) / 100)) - Val(T20.Text), 2)
    End Sub
    Private Sub T21_LostFocus(sender As Object, e As EventArgs) Handles T21.LostFocus
        T21.Text = Format(Val(T21.Text), "###,###.00")
        T20.Text = Format(Val(T20.Text), "###,###.00")
    End Sub
    ''' <summary>
    ''' T22 to T27 are plain entry boxes. GotFocus passes the text through V_SIL for editing,
    ''' LostFocus applies the grouped format, and nothing is derived.
    ''' </summary>
    Private Sub T22_GotFocus(sender As Object, e As EventArgs) Handles T22.GotFocus
        T22.Text = V_SIL(T22.Text)
    End Sub
    Private Sub T22_LostFocus(sender As Object, e As EventArgs) Handles T22.LostFocus
        T22.Text = Format(Val(T22.Text), "###,###.00")
    End Sub
    Private Sub T23_GotFocus(sender As Object, e As EventArgs) Handles T23.GotFocus
        T23.Text = V_SIL(T23.Text)
    End Sub
    Private Sub T23_LostFocus(sender As Object, e As EventArgs) Handles T23.LostFocus
        T23.Text = Format(Val(T23.Text), "###,###.00")
    End Sub
    Private Sub T24_GotFocus(sender As Object, e As EventArgs) Handles T24.GotFocus
        T24.Text = V_SIL(T24.Text)
    End Sub
    Private Sub T24_LostFocus(sender As Object, e As EventArgs) Handles T24.LostFocus
        T24.Text = Format(Val(T24.Text), "###,###.00")
    End Sub
    Private Sub T25_GotFocus(sender As Object, e As EventArgs) Handles T25.GotFocus
        T25.Text = V_SIL(T25.Text)
    End Sub
    Private Sub T25_LostFocus(sender As Object, e As EventArgs) Handles T25.LostFocus
        T25.Text = Format(Val(T25.Text), "###,###.00")
    End Sub
    Private Sub T26_GotFocus(sender As Object, e As EventArgs) Handles T26.GotFocus
        T26.Text = V_SIL(T26.Text)
    End Sub
    Private Sub T26_LostFocus(sender As Object, e As EventArgs) Handles T26.LostFocus
        T26.Text = Format(Val(T26.Text), "###,###.00")
    End Sub
    Private Sub T27_GotFocus(sender As Object, e As EventArgs) Handles T27.GotFocus
        T27.Text = V_SIL(T27.Text)
    End Sub
    Private Sub T27_LostFocus(sender As Object, e As EventArgs) Handles T27.LostFocus
        T27.Text = Format(Val(T27.Text), "###,###.00")
    End Sub

    Private Sub T28_GotFocus(sender As Object, e As EventArgs) Handles T28.GotFocus
        T28.Text = V_SIL(T28.Text)
        ' Sums the eleven even-numbered boxes T6 to T26, each passed through V_SIL so that grouped
        ' text from LostFocus is read in full. The derived T7 to T21 are not included here; they
        ' go into T29. A box holding text Val cannot read counts as 0.
        T28.Text = kurus(Val(V_SIL(T6.Text)) + Val(V_SIL(T8.Text)) + Val(V_SIL(T10.Text)) + Val(V_SIL(T12.Text)) + Val(V_SIL(T14.Text)) + Val(V_SIL(T16.Text)) + Val(V_SIL(T18.Text)) + Val(V_SIL(T20.Text)) + Val(V_SIL(T22.Text)) + Val(V_SIL(T24.Text)) + Val(V_SIL(T26.Text)), 2)

    End Sub
    Private Sub T28_LostFocus(sender As Object, e As EventArgs) Handles T28.LostFocus
        T28.Text = Format(Val(T28.Text), "###,###.00")
    End Sub
    Private Sub T29_GotFocus(sender As Object, e As EventArgs) Handles T29.GotFocus
        T29.Text = V_SIL(T29.Text)
        ' Sums the eleven odd-numbered boxes T7 to T27. T7 to T21 hold whatever their own GotFocus
        ' last computed. A line whose base was edited after its result box was last entered
        ' therefore contributes its old result.
        T29.Text = kurus(Val(V_SIL(T7.Text)) + Val(V_SIL(T9.Text)) + Val(V_SIL(T11.Text)) + Val(V_SIL(T13.Text)) + Val(V_SIL(T15.Text)) + Val(V_SIL(T17.Text)) + Val(V_SIL(T19.Text)) + Val(V_SIL(T21.Text)) + Val(V_SIL(T23.Text)) + Val(V_SIL(T25.Text)) + Val(V_SIL(T27.Text)), 2)

    End Sub
    Private Sub T29_LostFocus(sender As Object, e As EventArgs) Handles T29.LostFocus
        T29.Text = Format(Val(T29.Text), "###,###.00")
    End Sub
    Private Sub T30_GotFocus(sender As Object, e As EventArgs) Handles T30.GotFocus
        T30.Text = V_SIL(T30.Text)
    End Sub
    Private Sub T30_LostFocus(sender As Object, e As EventArgs) Handles T30.LostFocus

        T30.Text = Format(Val(T30.Text), "###,###.00")
    End Sub
    Private Sub T31_GotFocus(sender As Object, e As EventArgs) Handles T31.GotFocus
        T31.Text = V_SIL(T31.Text)
        ' Adds T29 and T30 as they currently stand. T29 is only recomputed when it gets focus, so
        ' T31 reflects the line results only if T29 was entered after the last change. With T29 =
        ' 180 and T30 = 20, T31 becomes 200 before formatting.
        T31.Text = kurus(Val(V_SIL(T29.Text)) + Val(V_SIL(T30.Text)), 2)

    End Sub
    Private Sub T31_LostFocus(sender As Object, e As EventArgs) Handles T31.LostFocus
        T31.Text = Format(Val(T31.Text), "###,###.00")
    End Sub
    ''' <summary>
    ''' T32 to T36 take no computed value: V_SIL on entry, grouped two-decimal format on exit. Any
    ''' total that should include them is not computed in these handlers.
    ''' </summary>
    Private Sub T32_GotFocus(sender As Object, e As EventArgs) Handles T32.GotFocus
        T32.Text = V_SIL(T32.Text)
    End Sub
    Private Sub T32_LostFocus(sender As Object, e As EventArgs) Handles T32.LostFocus
        T32.Text = Format(Val(T32.Text), "###,###.00")
    End Sub
    Private Sub T33_GotFocus(sender As Object, e As EventArgs) Handles T33.GotFocus
        T33.Text = V_SIL(T33.Text)
    End Sub
    Private Sub T33_LostFocus(sender As Object, e As EventArgs) Handles T33.LostFocus
        T33.Text = Format(Val(T33.Text), "###,###.00")
    End Sub
    Private Sub T34_GotFocus(sender As Object, e As EventArgs) Handles T34.GotFocus
        T34.Text = V_SIL(T34.Text)
    End Sub
    Private Sub T34_LostFocus(sender As Object, e As EventArgs) Handles T34.LostFocus
        T34.Text = Format(Val(T34.Text), "###,###.00")
    End Sub
    Private Sub T35_GotFocus(sender As Object, e As EventArgs) Handles T35.GotFocus
        T35.Text = V_SIL(T35.Text)
    End Sub
    Private Sub T35_LostFocus(sender As Object, e As EventArgs) Handles T35.LostFocus
        T35.Text = Format(Val(T35.Text), "###,###.00")
    End Sub
    ''' <summary>
    ''' T36 is the last box with focus handlers. Its value, like every formatted box, must go
    ''' through V_SIL before Val anywhere it is read back as a number.
    ''' </summary>
    Private Sub T36_GotFocus(sender As Object, e As EventArgs) Handles T36.GotFocus
        T36.Text = V_SIL(T36.Text)
    End Sub
    Private Sub T36_LostFocus(sender As Object, e As EventArgs) Handles T36.LostFocus
        T36.Text = Format(Val(T36.Text), "###,###.00")
    End Sub

End Class
