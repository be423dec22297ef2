' Keeps the amount boxes of rapor_KDVB in two states: while a box has focus its text is passed
' through V_SIL so the user edits a bare number, and on leaving it is reformatted with group
' separators and two decimals. Total and derived boxes are recalculated from other boxes only when
' they receive focus, so they do not follow later edits to their inputs. Some totals feed further
' totals (T56 and T68 into T43, T69 and T81 into T82, T84/T86/T88 into T89, T89 into T90), so the
' user's focus order decides whether upstream values are current.
Imports eyaz.eyazdll4

Partial Public Class rapor_KDVB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes T37 as T32 + T33 + T34 + T35 + T36, each read through V_SIL and then Val, with
    ''' the sum passed to kurus with 2. The V_SIL step matters because inputs may still hold
    ''' LostFocus-formatted text, and Val stops at the first character it cannot read as part of a
    ''' number. Example: 100, 200, 0, 50 and 25 give 375.
    ''' </summary>
    Private Sub T37_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T37.GotFocus
        T37.Text = V_SIL(T37.Text)
        T37.Text = kurus([Val](V_SIL(T32.Text)) + [Val](V_SIL(T33.Text)) + [Val](V_SIL(T34.Text)) + [Val](V_SIL(T35.Text)) + [Val](V_SIL(T36.Text)), 2)

    End Sub

    ''' <summary>
    ''' Val reads the text directly, without V_SIL, so this relies on GotFocus having left plain
    ''' numeric text. Format then adds group separators and exactly two decimals, e.g. 12345.6
    ''' becomes 12,345.60 under comma grouping, and zero becomes .00 because # placeholders drop a
    ''' lone leading zero.
    ''' </summary>
    Private Sub T37_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T37.LostFocus
        T37.Text = Format([Val](T37.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' T38 is a plain input: focus only passes it through V_SIL for editing and nothing is
    ''' recalculated. T39 and T90 both read T38, so a change here reaches them only when they next
    ''' take focus.
    ''' </summary>
    Private Sub T38_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T38.GotFocus
        T38.Text = V_SIL(T38.Text)

    End Sub

    Private Sub T38_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T38.LostFocus
        T38.Text = Format([Val](T38.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' Computes T31 minus the difference T37 − T38. T37 is read as it currently stands, so it
    ''' should have taken focus after its own inputs changed for this result to be current.
    ''' </summary>
    Private Sub T39_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T39.GotFocus
        T39.Text = V_SIL(T39.Text)
        T39.Text = kurus([Val](V_SIL(T31.Text)) - ([Val](V_SIL(T37.Text)) - [Val](V_SIL(T38.Text))), 2)

        ' The same unclamped result goes into Tag. Tag is written only here, so T41 sees whatever
        ' T39 computed the last time it took focus. Example: T31 = 1000, T37 = 1500, T38 = 200
        ' gives 1000 − 1300 = −300 in Tag.
        T39.Tag = kurus([Val](V_SIL(T31.Text)) - ([Val](V_SIL(T37.Text)) - [Val](V_SIL(T38.Text))), 2)
        ' Only Text is clamped to 0, so in the example above the box shows 0 while Tag keeps −300
        ' for T41's test. The comparison converts the text to a number at run time.
        If T39.Text < 0 Then T39.Text = 0

    End Sub

    Private Sub T39_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T39.LostFocus
        T39.Text = Format([Val](T39.Text), "###,###.00")
    End Sub

    ''' <summary>
    ''' T40 is a plain input; its only use in these calculations is inside T41's negative branch.
    ''' </summary>
    Private Sub T40_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T40.GotFocus
        T40.Text = V_SIL(T40.Text)

    End Sub

    Private Sub T40_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T40.LostFocus
        T40.Text = Format([Val](T40.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' Picks one of two cases from the sign of T39.Tag rather than from T39's visible text, because
    ''' the text has been clamped at zero. If T39 has not taken focus since its inputs changed, a
    ''' stale Tag decides the branch.
    ''' </summary>
    Private Sub T41_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T41.GotFocus
        T41.Text = V_SIL(T41.Text)
        If [Val](V_SIL(T39.Tag)) < 0 Then
            ' Negative case: T37 + T83 − (T31 − T40). Example: T37 = 1500, T83 = 0, T31 = 1000,
            ' T40 = 100 gives 1500 + 0 − 900 = 600.
            T41.Text = kurus([Val](V_SIL(T37.Text)) + [Val](V_SIL(T83.Text)) - ([Val](V_SIL(T31.Text)) - [Val](V_SIL(T40.Text))), 2)
        Else
            ' When T39's stored result is zero or positive nothing is computed; LostFocus later
            ' shows this 0 as .00.
            T41.Text = 0
        End If
    End Sub

    Private Sub T41_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T41.LostFocus
        T41.Text = Format([Val](T41.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' T42 is a plain input that T43 adds into its total.
    ''' </summary>
    Private Sub T42_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T42.GotFocus

        T42.Text = V_SIL(T42.Text)
    End Sub

    Private Sub T42_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T42.LostFocus
        T42.Text = Format([Val](T42.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' Sums T28, T42, T56 and T68. T56 and T68 are themselves totals refreshed only on their own
    ''' focus, so they should be visited before T43 for this sum to be current. Example: 1000 + 50 +
    ''' 300 + 200 = 1550.
    ''' </summary>
    Private Sub T43_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T43.GotFocus
        T43.Text = V_SIL(T43.Text)
        T43.Text = kurus([Val](V_SIL(T28.Text)) + [Val](V_SIL(T42.Text)) + [Val](V_SIL(T56.Text)) + [Val](V_SIL(T68.Text)), 2)
    End Sub

    Private Sub T43_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T43.LostFocus
        T43.Text = Format([Val](T43.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' T44 and T45 follow the plain-input pattern: strip through V_SIL on focus, reformat on
    ''' leaving.
    ''' </summary>
    Private Sub T44_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T44.GotFocus
        T44.Text = V_SIL(T44.Text)

    End Sub

    Private Sub T44_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T44.LostFocus
        T44.Text = Format([Val](T44.Text), "###,###.00")

    End Sub

    Private Sub T45_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T45.GotFocus
        T45.Text = V_SIL(T45.Text)

    End Sub

    Private Sub T45_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T45.LostFocus
        T45.Text = Format([Val](T45.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' T46 to T55 form two interleaved columns: even-numbered boxes are summed into T56 and
    ''' odd-numbered boxes into T57.
    ''' </summary>
    Private Sub T46_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T46.GotFocus
        T46.Text = V_SIL(T46.Text)

    End Sub

    Private Sub T46_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T46.LostFocus
        T46.Text = Format([Val](T46.Text), "###,###.00")

    End Sub

    Private Sub T47_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T47.GotFocus
        T47.Text = V_SIL(T47.Text)

    End Sub

    Private Sub T47_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T47.LostFocus
        T47.Text = Format([Val](T47.Text), "###,###.00")

    End Sub

    Private Sub T48_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T48.GotFocus
        T48.Text = V_SIL(T48.Text)

    End Sub

    Private Sub T48_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T48.LostFocus
        T48.Text = Format([Val](T48.Text), "###,###.00")

    End Sub

    Private Sub T49_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T49.GotFocus
        T49.Text = V_SIL(T49.Text)

    End Sub

    Private Sub T49_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T49.LostFocus
        T49.Text = Format([Val](T49.Text), "###,###.00")

    End Sub

    Private Sub T50_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T50.GotFocus
        T50.Text = V_SIL(T50.Text)

    End Sub

    Private Sub T50_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T50.LostFocus
        T50.Text = Format([Val](T50.Text), "###,###.00")

    End Sub

    Private Sub T51_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T51.GotFocus
        T51.Text = V_SIL(T51.Text)

    End Sub

    Private Sub T51_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T51.LostFocus
        T51.Text = Format([Val](T51.Text), "###,###.00")

    End Sub

    Private Sub T52_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T52.GotFocus
        T52.Text = V_SIL(T52.Text)

    End Sub

    Private Sub T52_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T52.LostFocus
        T52.Text = Format([Val](T52.Text), "###,###.00")

    End Sub

    Private Sub T53_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T53.GotFocus
        T53.Text = V_SIL(T53.Text)

    End Sub

    Private Sub T53_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T53.LostFocus
        T53.Text = Format([Val](T53.Text), "###,###.00")

    End Sub

    Private Sub T54_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T54.GotFocus
        T54.Text = V_SIL(T54.Text)

    End Sub

    Private Sub T54_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T54.LostFocus
        T54.Text = Format([Val](T54.Text), "###,###.00")

    End Sub

    Private Sub T55_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T55.GotFocus
        T55.Text = V_SIL(T55.Text)

    End Sub

    Private Sub T55_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T55.LostFocus
        T55.Text = Format([Val](T55.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' Sums the even column T46, T48, T50, T52 and T54. Example: 100 + 0 + 50 + 150 + 0 = 300. The
    ''' result is one of T43's inputs.
    ''' </summary>
    Private Sub T56_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T56.GotFocus
        T56.Text = V_SIL(T56.Text)
        T56.Text = kurus([Val](V_SIL(T46.Text)) + [Val](V_SIL(T48.Text)) + [Val](V_SIL(T50.Text)) + [Val](V_SIL(T52.Text)) + [Val](V_SIL(T54.Text)), 2)

    End Sub

    Private Sub T56_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T56.LostFocus
        T56.Text = Format([Val](T56.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' Sums the odd column T47, T49, T51, T53 and T55, the counterpart of T56.
    ''' </summary>
    Private Sub T57_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T57.GotFocus
        T57.Text = V_SIL(T57.Text)
        T57.Text = kurus([Val](V_SIL(T47.Text)) + [Val](V_SIL(T49.Text)) + [Val](V_SIL(T51.Text)) + [Val](V_SIL(T53.Text)) + [Val](V_SIL(T55.Text)), 2)

    End Sub

    Private Sub T57_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T57.LostFocus
        T57.Text = Format([Val](T57.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' T58 to T67 use the same pairing: even-numbered boxes feed T68 and odd-numbered boxes feed
    ''' T69.
    ''' </summary>
    Private Sub T58_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T58.GotFocus
        T58.Text = V_SIL(T58.Text)

    End Sub

    Private Sub T58_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T58.LostFocus
        T58.Text = Format([Val](T58.Text), "###,###.00")

    End Sub

    Private Sub T59_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T59.GotFocus
        T59.Text = V_SIL(T59.Text)

    End Sub

    Private Sub T59_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T59.LostFocus
        T59.Text = Format([Val](T59.Text), "###,###.00")

    End Sub

    Private Sub T60_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T60.GotFocus
        T60.Text = V_SIL(T60.Text)

    End Sub

    Private Sub T60_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T60.LostFocus
        T60.Text = Format([Val](T60.Text), "###,###.00")

    End Sub

    Private Sub T61_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T61.GotFocus
        T61.Text = V_SIL(T61.Text)

    End Sub

    Private Sub T61_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T61.LostFocus
        T61.Text = Format([Val](T61.Text), "###,###.00")

    End Sub

    Private Sub T62_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T62.GotFocus
        T62.Text = V_SIL(T62.Text)

    End Sub

    Private Sub T62_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T62.LostFocus
        T62.Text = Format([Val](T62.Text), "###,###.00")

    End Sub

    Private Sub T63_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T63.GotFocus
        T63.Text = V_SIL(T63.Text)

    End Sub

    Private Sub T63_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T63.LostFocus
        T63.Text = Format([Val](T63.Text), "###,###.00")

    End Sub

    Private Sub T64_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T64.GotFocus
        T64.Text = V_SIL(T64.Text)

    End Sub

    Private Sub T64_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T64.LostFocus
        T64.Text = Format([Val](T64.Text), "###,###.00")

    End Sub

    Private Sub T65_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T65.GotFocus
        T65.Text = V_SIL(T65.Text)

    End Sub

    Private Sub T65_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T65.LostFocus
        T65.Text = Format([Val](T65.Text), "###,###.00")

    End Sub

    Private Sub T66_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T66.GotFocus
        T66.Text = V_SIL(T66.Text)

    End Sub

    Private Sub T66_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T66.LostFocus
        T66.Text = Format([Val](T66.Text), "###,###.00")

    End Sub

    Private Sub T67_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T67.GotFocus
        T67.Text = V_SIL(T67.Text)

    End Sub

    Private Sub T67_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T67.LostFocus
        T67.Text = Format([Val](T67.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' Sums the even column T58 to T66. Like T56, the result is one of T43's inputs, so T68 should
    ''' take focus before T43 does.
    ''' </summary>
    Private Sub T68_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T68.GotFocus
        T68.Text = V_SIL(T68.Text)
        T68.Text = kurus([Val](V_SIL(T58.Text)) + [Val](V_SIL(T60.Text)) + [Val](V_SIL(T62.Text)) + [Val](V_SIL(T64.Text)) + [Val](V_SIL(T66.Text)), 2)

    End Sub

    Private Sub T68_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T68.LostFocus
        T68.Text = Format([Val](T68.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' Sums the odd column T59 to T67; the result is one half of T82.
    ''' </summary>
    Private Sub T69_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T69.GotFocus
        T69.Text = V_SIL(T69.Text)
        T69.Text = kurus([Val](V_SIL(T59.Text)) + [Val](V_SIL(T61.Text)) + [Val](V_SIL(T63.Text)) + [Val](V_SIL(T65.Text)) + [Val](V_SIL(T67.Text)), 2)

    End Sub

    Private Sub T69_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T69.LostFocus
        T69.Text = Format([Val](T69.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' T70 to T79 repeat the pairing once more: even-numbered boxes feed T80 and odd-numbered boxes
    ''' feed T81.
    ''' </summary>
    Private Sub T70_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T70.GotFocus
        T70.Text = V_SIL(T70.Text)

    End Sub

    Private Sub T70_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T70.LostFocus
        T70.Text = Format([Val](T70.Text), "###,###.00")

    End Sub

    Private Sub T71_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T71.GotFocus
        T71.Text = V_SIL(T71.Text)

    End Sub

    Private Sub T71_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T71.LostFocus
        T71.Text = Format([Val](T71.Text), "###,###.00")

    End Sub

    Private Sub T72_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T72.GotFocus
        T72.Text = V_SIL(T72.Text)

    End Sub

    Private Sub T72_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T72.LostFocus
        T72.Text = Format([Val](T72.Text), "###,###.00")

    End Sub

    Private Sub T73_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T73.GotFocus
        T73.Text = V_SIL(T73.Text)

    End Sub

    Private Sub T73_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T73.LostFocus
        T73.Text = Format([Val](T73.Text), "###,###.00")

    End Sub

    Private Sub T74_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T74.GotFocus
        T74.Text = V_SIL(T74.Text)

    End Sub

    Private Sub T74_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T74.LostFocus
        T74.Text = Format([Val](T74.Text), "###,###.00")

    End Sub

    Private Sub T75_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T75.GotFocus
        T75.Text = V_SIL(T75.Text)

    End Sub

    Private Sub T75_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T75.LostFocus
        T75.Text = Format([Val](T75.Text), "###,###.00")

    End Sub

    Private Sub T76_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T76.GotFocus
        T76.Text = V_SIL(T76.Text)

    End Sub

    Private Sub T76_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T76.LostFocus
        T76.Text = Format([Val](T76.Text), "###,###.00")

    End Sub

    Private Sub T77_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T77.GotFocus
        T77.Text = V_SIL(T77.Text)

    End Sub

    Private Sub T77_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T77.LostFocus
        T77.Text = Format([Val](T77.Text), "###,###.00")

    End Sub

    Private Sub T78_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T78.GotFocus
        T78.Text = V_SIL(T78.Text)

    End Sub

    Private Sub T78_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T78.LostFocus
        T78.Text = Format([Val](T78.Text), "###,###.00")

    End Sub

    Private Sub T79_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T79.GotFocus
        T79.Text = V_SIL(T79.Text)

    End Sub

    Private Sub T79_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T79.LostFocus
        T79.Text = Format([Val](T79.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' Sums the even column T70, T72, T74, T76 and T78.
    ''' </summary>
    Private Sub T80_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T80.GotFocus
        T80.Text = V_SIL(T80.Text)
        T80.Text = kurus([Val](V_SIL(T70.Text)) + [Val](V_SIL(T72.Text)) + [Val](V_SIL(T74.Text)) + [Val](V_SIL(T76.Text)) + [Val](V_SIL(T78.Text)), 2)
    End Sub

    Private Sub T80_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T80.LostFocus
        T80.Text = Format([Val](T80.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' Sums the odd column T71 to T79; the result is the other half of T82.
    ''' </summary>
    Private Sub T81_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T81.GotFocus
        T81.Text = V_SIL(T81.Text)
        T81.Text = kurus([Val](V_SIL(T71.Text)) + [Val](V_SIL(T73.Text)) + [Val](V_SIL(T75.Text)) + [Val](V_SIL(T77.Text)) + [Val](V_SIL(T79.Text)), 2)

    End Sub

    Private Sub T81_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T81.LostFocus
        T81.Text = Format([Val](T81.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' Adds the two odd-column totals T69 and T81, which are refreshed only on their own focus, so
    ''' both should be visited first. Example: T69 = 400 and T81 = 250 give 650.
    ''' </summary>
    Private Sub T82_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T82.GotFocus
        T82.Text = V_SIL(T82.Text)
        T82.Text = kurus([Val](V_SIL(T69.Text)) + [Val](V_SIL(T81.Text)), 2)
    End Sub

    Private Sub T82_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T82.LostFocus
        T82.Text = Format([Val](T82.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' T83 is a plain input added in T41's negative branch.
    ''' </summary>
    Private Sub T83_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T83.GotFocus
        T83.Text = V_SIL(T83.Text)

    End Sub

    Private Sub T83_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T83.LostFocus
        T83.Text = Format([Val](T83.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' Derives an amount from a base in T84_1 and a percentage in T84_2 as base × (1 + rate/100) −
    ''' base, i.e. base × rate/100, with kurus applied to the base and to the result. Example: T84_1
    ''' = 1000 and T84_2 = 18 give 1180 − 1000 = 180. T84_1 is passed through V_SIL because
    ''' T84_LostFocus formats it. T84_2 is read with Val directly, so it must hold plain numeric
    ''' text.
    ''' </summary>
    Private Sub T84_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T84.GotFocus
        T84_1.Text = V_SIL(T84_1.Text)
        T84.Text = V_SIL(T84.Text)
        T84.Text = kurus(kurus([Val](T84_1.Text), 2) * (1 + [Val](T84_2.Text) / 100) - [Val](V_SIL(T84_1.Text)), 2)

    End Sub

    ''' <summary>
    ''' Both boxes are formatted here because T84_GotFocus stripped both, the result and its base
    ''' T84_1.
    ''' </summary>
    Private Sub T84_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T84.LostFocus
        T84.Text = Format([Val](T84.Text), "###,###.00")
        T84_1.Text = Format([Val](T84_1.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' T85 is a plain input between the two derived rows.
    ''' </summary>
    Private Sub T85_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T85.GotFocus
        T85.Text = V_SIL(T85.Text)

    End Sub

    Private Sub T85_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T85.LostFocus
        T85.Text = Format([Val](T85.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' Same base-and-percentage derivation as T84, using T86_1 and T86_2. Example: base 500 at 8
    ''' gives 540 − 500 = 40. The final subtraction reads T86_1 without V_SIL, which works because
    ''' the line above has already replaced its text.
    ''' </summary>
    Private Sub T86_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T86.GotFocus
        T86_1.Text = V_SIL(T86_1.Text)
        T86.Text = V_SIL(T86.Text)
        T86.Text = kurus(kurus([Val](T86_1.Text), 2) * (1 + [Val](T86_2.Text) / 100) - [Val](T86_1.Text), 2)

    End Sub

    ''' <summary>
    ''' Restores the formatting of the result and of the base T86_1, mirroring T84.
    ''' </summary>
    Private Sub T86_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T86.LostFocus
        T86.Text = Format([Val](T86.Text), "###,###.00")
        T86_1.Text = Format([Val](T86_1.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' T87 is a plain input.
    ''' </summary>
    Private Sub T87_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T87.GotFocus
        T87.Text = V_SIL(T87.Text)

    End Sub

    Private Sub T87_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T87.LostFocus
        T87.Text = Format([Val](T87.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' T88 is stripped before T88_1 here, the reverse of T84's order, but both are stripped before
    ''' the formula reads T88_1, so the result is the same.
    ''' </summary>
    Private Sub T88_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T88.GotFocus
        T88.Text = V_SIL(T88.Text)
        T88_1.Text = V_SIL(T88_1.Text)
        T88.Text = kurus(kurus([Val](T88_1.Text), 2) * (1 + [Val](T88_2.Text) / 100) - [Val](T88_1.Text), 2)

    End Sub

    ''' <summary>
    ''' As with T84 and T86, the base T88_1 is reformatted together with the result.
    ''' </summary>
    Private Sub T88_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T88.LostFocus
        T88.Text = Format([Val](T88.Text), "###,###.00")
        T88_1.Text = Format([Val](T88_1.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' Sums the three derived amounts T84, T86 and T88. Each is recalculated only on its own focus,
    ''' so they should be visited before T89. Example: 180 + 40 + 0 = 220.
    ''' </summary>
    Private Sub T89_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T89.GotFocus
        T89.Text = V_SIL(T89.Text)
        T89.Text = kurus([Val](V_SIL(T84.Text)) + [Val](V_SIL(T86.Text)) + [Val](V_SIL(T88.Text)), 2)
    End Sub

    Private Sub T89_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T89.LostFocus
        T89.Text = Format([Val](T89.Text), "###,###.00")

    End Sub

    ''' <summary>
    ''' Subtracts T38 from the T89 total. Example: T89 = 220 and T38 = 300 give −80.
    ''' </summary>
    Private Sub T90_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T90.GotFocus
        T90.Text = V_SIL(T90.Text)
        T90.Text = kurus([Val](V_SIL(T89.Text)) - [Val](V_SIL(T38.Text)), 2)
        ' A negative result shows a warning through SORU and moves focus to T89. That move raises
        ' T90's LostFocus, which formats the negative value (−80 becomes -80.00), and T89's
        ' GotFocus, which recomputes T89 from T84, T86 and T88.
        If T90.Text < 0 Then SORU("Dikkat", "(-) Değer Çıktı.Hesaplamaları Kontrol Ediniz!!!!", "T") : T89.Focus()

    End Sub

    ''' <summary>
    ''' Also runs when the negative check sends focus to T89, so a negative result stays visible and
    ''' formatted rather than being cleared.
    ''' </summary>
    Private Sub T90_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T90.LostFocus
        T90.Text = Format([Val](T90.Text), "###,###.00")

    End Sub

End Class
