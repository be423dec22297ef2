' Form that moves keyboard focus to the Metin control inside Tm_Arama whenever it is activated,
' and cancels every tab change in TabControl1 while the public TAB_IZIN flag is False, so other
' code must set that flag before tabs can be switched.
Partial Public Class Stok_Beden
    Inherits System.Windows.Forms.Form

    Friend WithEvents TM_BED10 As eyaz.Tmetin
    Friend WithEvents LBL_BED11 As System.Windows.Forms.Label
    Friend WithEvents TM_BED11 As eyaz.Tmetin
    Friend WithEvents LBL_BED12 As System.Windows.Forms.Label
    Friend WithEvents TM_BED12 As eyaz.Tmetin
    Friend WithEvents LBL_BED13 As System.Windows.Forms.Label
    Friend WithEvents TM_BED13 As eyaz.Tmetin
    Friend WithEvents LBL_BED14 As System.Windows.Forms.Label
    Friend WithEvents TM_BED14 As eyaz.Tmetin
    Friend WithEvents LBL_BED15 As System.Windows.Forms.Label
    Friend WithEvents TM_BED15 As eyaz.Tmetin
    Friend WithEvents LBL_BED16 As System.Windows.Forms.Label
    Friend WithEvents TM_BED16 As eyaz.Tmetin
    Friend WithEvents LBL_BED17 As System.Windows.Forms.Label
    Friend WithEvents TM_BED17 As eyaz.Tmetin
    Friend WithEvents LBL_BED18 As System.Windows.Forms.Label
    Friend WithEvents TM_BED18 As eyaz.Tmetin
    Friend WithEvents LBL_BED19 As System.Windows.Forms.Label
    Friend WithEvents TM_BED19 As eyaz.Tmetin
    Friend WithEvents LBL_BED20 As System.Windows.Forms.Label
    Friend WithEvents TM_BED20 As eyaz.Tmetin

    ''' <summary>
    ''' Starts as False, so tab switching stays blocked until some caller sets it to True; it is
    ''' read on each Selecting event, so a change takes effect on the next attempt.
    ''' </summary>
    Public TAB_IZIN As Boolean
    Private Sub Stok_Beden_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated fires on every return to the form, not only on first display, so focus is
        ' reset each time.
        Tm_Arama.Metin.Focus()
    End Sub

    Private Sub TabControl1_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        If TAB_IZIN = False Then
            e.Cancel = True
        End If
    End Sub


End Class
