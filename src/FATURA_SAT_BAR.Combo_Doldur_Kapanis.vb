' Fills this form's combo boxes from database queries and guards closing: a close is cancelled
' while FTUR is visible, otherwise the form is passed to genel.U_YONET.CIKART.
Imports eyaz
Partial Public Class FATURA_SAT_BAR
    Inherits System.Windows.Forms.Form

    Public Sub tur_doldur(ByRef cb As ComboBox)
        Dim str As String = ""
        Dim grs As New DataTable
        str = "Select a_gc, a_id, a_kod, a_adi"
        str &= " From " & KUL.tper & "maxid"
        str &= " Where  a_tur = N'SCFAT'"
        str &= " Order By a_adi"
        grs = SQL_TABLO(str, "T", False, False, False)
        ' a_id becomes each item's value and a_adi its shown text, already sorted by a_adi.
        LCD_doldur(grs, "a_id", "a_adi", cb)
    End Sub
    Public Sub dov_doldur(ByRef cb As ComboBox)
        Dim str As String
        Dim grs As New DataTable
        str = "SELECT a_id, a_kod"
        str &= " FROM tbl_doviz"
        grs = SQL_TABLO(str, "T", False, False, False)
        ' No Order By here, so item order is whatever the query returns.
        LCD_doldur(grs, "a_id", "a_kod", cb)
    End Sub

    Private Sub FATURA_SAT_BAR_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed

    End Sub

    Private Sub FATURA_SAT_BAR_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If FTUR.Visible = True Then
            ' Cancelling first keeps the form open, and Button8's click handler runs instead.
            e.Cancel = True
            Button8.PerformClick()
        Else
            ' Reached only when the close actually proceeds.
            genel.U_YONET.CIKART("Satış Faturası")
        End If

    End Sub

    Private Sub FATURA_SAT_BAR_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

    End Sub

End Class
