' Passes each of a set of numbered text boxes on the form, together with its same-numbered H
' member, to DEGER_ATA whenever that box loses input focus. Every handler is a single call that
' differs only in the pair it passes, so the box-to-H pairing is the only per-box knowledge kept
' here. Control runs from the Windows Forms focus change, through the handler, into DEGER_ATA.
' Nothing here reads a result back, and nothing orders the calls beyond the order in which the
' user moves focus between boxes.
Partial Public Class MUH_ENT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' LostFocus is raised each time focus leaves the box, whether or not its text changed, so
    ''' DEGER_ATA runs again even for an untouched box. Text set from code while the box is not
    ''' focused is not passed on by this path.
    ''' </summary>
    Private Sub TextBox11_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox11.LostFocus
        ' The two arguments must share a number. Passing, say, TextBox11 with H12 would send this
        ' box's input to another slot, and nothing here checks that they match.
        DEGER_ATA(TextBox11, H11)
    End Sub

    ''' <summary>
    ''' The Handles clause only compiles when TextBox12 is a WithEvents field of this class, so
    ''' renaming or removing the box breaks this line at build time rather than at run time.
    ''' </summary>
    Private Sub TextBox12_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox12.LostFocus
        DEGER_ATA(TextBox12, H12)
    End Sub

    Private Sub TextBox13_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox13.LostFocus
        DEGER_ATA(TextBox13, H13)
    End Sub

    ''' <summary>
    ''' sender and e are ignored, because the box and its H member are fixed by the handler itself
    ''' rather than read from the event.
    ''' </summary>
    Private Sub TextBox14_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox14.LostFocus
        DEGER_ATA(TextBox14, H14)
    End Sub

    ''' <summary>
    ''' Numbering jumps from 14 to 16 here, and further numbers are skipped below (18, 21, 24, 27,
    ''' 30, 33, 36, 39, 42). Boxes with those numbers get no LostFocus call to DEGER_ATA from these
    ''' handlers.
    ''' </summary>
    Private Sub TextBox16_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox16.LostFocus
        DEGER_ATA(TextBox16, H16)
    End Sub

    Private Sub TextBox17_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox17.LostFocus
        DEGER_ATA(TextBox17, H17)
    End Sub

    Private Sub TextBox19_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox19.LostFocus
        DEGER_ATA(TextBox19, H19)
    End Sub

    Private Sub TextBox20_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox20.LostFocus
        DEGER_ATA(TextBox20, H20)
    End Sub

    Private Sub TextBox22_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox22.LostFocus
        DEGER_ATA(TextBox22, H22)
    End Sub

    Private Sub TextBox23_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox23.LostFocus
        DEGER_ATA(TextBox23, H23)
    End Sub

    Private Sub TextBox25_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox25.LostFocus
        DEGER_ATA(TextBox25, H25)
    End Sub

    Private Sub TextBox26_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox26.LostFocus
        DEGER_ATA(TextBox26, H26)
    End Sub

    ''' <summary>
    ''' From here the handlers come in swapped pairs (29 before 28, 32 before 31, and so on up to
    ''' 43). Source order has no effect, since the Handles clause alone binds each method to its own
    ''' box's event.
    ''' </summary>
    Private Sub TextBox29_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox29.LostFocus
        DEGER_ATA(TextBox29, H29)
    End Sub

    Private Sub TextBox28_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox28.LostFocus

        DEGER_ATA(TextBox28, H28)
    End Sub

    Private Sub TextBox32_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox32.LostFocus
        DEGER_ATA(TextBox32, H32)
    End Sub

    Private Sub TextBox31_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox31.LostFocus
        DEGER_ATA(TextBox31, H31)
    End Sub

    Private Sub TextBox35_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox35.LostFocus
        DEGER_ATA(TextBox35, H35)
    End Sub

    Private Sub TextBox34_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox34.LostFocus
        DEGER_ATA(TextBox34, H34)
    End Sub

    Private Sub TextBox38_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox38.LostFocus
        DEGER_ATA(TextBox38, H38)
    End Sub

    Private Sub TextBox37_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox37.LostFocus
        DEGER_ATA(TextBox37, H37)
    End Sub

    Private Sub TextBox41_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox41.LostFocus
        DEGER_ATA(TextBox41, H41)
    End Sub

    Private Sub TextBox40_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox40.LostFocus
        DEGER_ATA(TextBox40, H40)
    End Sub

    Private Sub TextBox44_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox44.LostFocus
        DEGER_ATA(TextBox44, H44)
    End Sub

    Private Sub TextBox43_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox43.LostFocus
        DEGER_ATA(TextBox43, H43)
    End Sub

    ''' <summary>
    ''' From 43 onward the numbers run without gaps up to 69, with one handler per box.
    ''' </summary>
    Private Sub TextBox45_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox45.LostFocus
        DEGER_ATA(TextBox45, H45)
    End Sub

    Private Sub TextBox46_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox46.LostFocus
        DEGER_ATA(TextBox46, H46)
    End Sub

    Private Sub TextBox47_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox47.LostFocus
        DEGER_ATA(TextBox47, H47)
    End Sub

    Private Sub TextBox48_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox48.LostFocus
        DEGER_ATA(TextBox48, H48)
    End Sub

    Private Sub TextBox49_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox49.LostFocus
        DEGER_ATA(TextBox49, H49)
    End Sub

    Private Sub TextBox50_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox50.LostFocus

        DEGER_ATA(TextBox50, H50)
    End Sub

    Private Sub TextBox51_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox51.LostFocus
        DEGER_ATA(TextBox51, H51)
    End Sub

    Private Sub TextBox52_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox52.LostFocus
        DEGER_ATA(TextBox52, H52)
    End Sub

    Private Sub TextBox53_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox53.LostFocus
        DEGER_ATA(TextBox53, H53)
    End Sub

    Private Sub TextBox54_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox54.LostFocus
        DEGER_ATA(TextBox54, H54)
    End Sub

    Private Sub TextBox55_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox55.LostFocus
        DEGER_ATA(TextBox55, H55)
    End Sub

    Private Sub TextBox56_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox56.LostFocus
        DEGER_ATA(TextBox56, H56)
    End Sub

    Private Sub TextBox57_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox57.LostFocus
        DEGER_ATA(TextBox57, H57)
    End Sub

    Private Sub TextBox58_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox58.LostFocus
        DEGER_ATA(TextBox58, H58)
    End Sub

    Private Sub TextBox59_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox59.LostFocus
        DEGER_ATA(TextBox59, H59)
    End Sub

    Private Sub TextBox60_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox60.LostFocus
        DEGER_ATA(TextBox60, H60)
    End Sub

    Private Sub TextBox61_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox61.LostFocus
        DEGER_ATA(TextBox61, H61)
    End Sub

    Private Sub TextBox62_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox62.LostFocus
        DEGER_ATA(TextBox62, H62)
    End Sub

    Private Sub TextBox63_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox63.LostFocus
        DEGER_ATA(TextBox63, H63)
    End Sub

    Private Sub TextBox64_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox64.LostFocus
        DEGER_ATA(TextBox64, H64)
    End Sub

    Private Sub TextBox65_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox65.LostFocus
        DEGER_ATA(TextBox65, H65)
    End Sub

    Private Sub TextBox66_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox66.LostFocus
        DEGER_ATA(TextBox66, H66)
    End Sub

    Private Sub TextBox67_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox67.LostFocus
        DEGER_ATA(TextBox67, H67)
    End Sub

    Private Sub TextBox68_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox68.LostFocus
        DEGER_ATA(TextBox68, H68)
    End Sub

    Private Sub TextBox69_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox69.LostFocus
        ' This is the last pair. A box added to this group needs its own handler of the same shape
        ' with its matching H member, or its value never reaches DEGER_ATA when focus leaves it.
        DEGER_ATA(TextBox69, H69)
    End Sub

End Class
