' Form handlers that focus the first date box on activation, refuse tab changes while TAB_IZIN is
' False, and load the ambar table, sorted by name, into two depot combo boxes.
Imports eyaz

Partial Public Class URETIM_PLANLAMA
    Inherits System.Windows.Forms.Form

    Private Sub URETIM_PLANLAMA_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        TbTarih1.Focus()
    End Sub

    Private Sub TabControl1_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        ' Code that switches tabs itself must set TAB_IZIN True first.
        If TAB_IZIN = False Then
            e.Cancel = True
        End If
    End Sub
    Public Sub depo_doldur()
        Dim sorgu As String = ""
        Dim dt As New DataTable
        Dim dt2 As New DataTable
        Dim swt As Long = 0

        sorgu = ""
        sorgu = "SELECT a_id, a_adi"
        sorgu = sorgu & " FROM " & KUL.tfrm & "ambar"
        sorgu &= " ORDER BY a_adi"
        dt = SQL_TABLO(sorgu, "T", False, False, False)
        ' A second table keeps the two combos from sharing one binding and moving their selections
        ' together.
        dt2 = SQL_TABLO(sorgu, "T", False, False, False)
        G_depo.DisplayMember = "a_adi"
        G_depo.ValueMember = "a_id"
        C_depo.DisplayMember = "a_adi"
        C_depo.ValueMember = "a_id"
        C_depo.DataSource = dt2
        G_depo.DataSource = dt

    End Sub


End Class
