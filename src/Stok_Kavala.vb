' Partial form class that declares label and eyaz.Tmetin field pairs numbered 10 to 20, moves
' focus to Tm_Arama.Metin whenever the form is activated, and lets TabControl1 change pages only
' while TAB_IZIN is True.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Views.Grid
Partial Public Class Stok_Kavala
    Inherits System.Windows.Forms.Form

    Friend WithEvents TM_KAV10 As eyaz.Tmetin
    Friend WithEvents LBL_KAV11 As System.Windows.Forms.Label
    Friend WithEvents TM_KAV11 As eyaz.Tmetin
    Friend WithEvents LBL_KAV12 As System.Windows.Forms.Label
    Friend WithEvents TM_KAV12 As eyaz.Tmetin
    Friend WithEvents LBL_KAV13 As System.Windows.Forms.Label
    Friend WithEvents TM_KAV13 As eyaz.Tmetin
    Friend WithEvents LBL_KAV14 As System.Windows.Forms.Label
    Friend WithEvents TM_KAV14 As eyaz.Tmetin
    Friend WithEvents LBL_KAV15 As System.Windows.Forms.Label
    Friend WithEvents TM_KAV15 As eyaz.Tmetin
    Friend WithEvents LBL_KAV16 As System.Windows.Forms.Label
    Friend WithEvents TM_KAV16 As eyaz.Tmetin
    Friend WithEvents LBL_KAV17 As System.Windows.Forms.Label
    Friend WithEvents TM_KAV17 As eyaz.Tmetin
    Friend WithEvents LBL_KAV18 As System.Windows.Forms.Label
    Friend WithEvents TM_KAV18 As eyaz.Tmetin
    Friend WithEvents LBL_KAV19 As System.Windows.Forms.Label
    Friend WithEvents TM_KAV19 As eyaz.Tmetin
    Friend WithEvents LBL_KAV20 As System.Windows.Forms.Label
    Friend WithEvents TM_KAV20 As eyaz.Tmetin

    ''' <summary>
    ''' A Boolean field starts as False, so tab changes are refused until other code sets this flag
    ''' to True.
    ''' </summary>
    Public TAB_IZIN As Boolean
    Private Sub Stok_Kavala_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated fires on every return to the form, not just the first showing, so focus is
        ' reset each time.
        Tm_Arama.Metin.Focus()
    End Sub
    Private Sub TabControl1_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        ' Cancelling Selecting keeps the current tab page selected.
        If TAB_IZIN = False Then e.Cancel = True
    End Sub
End Class
