' Opens CARI_Y modally and copies its ID, KOD and ADI into TextBox14 and Label9.
Imports EyazWorks
Partial Public Class FATURA_AL
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Frm As New CARI_Y
        Frm.ShowDialog()
        ' An empty KOD leaves the current values untouched.
        If Frm.KOD <> "" Then
            TextBox14.Tag = Frm.ID
            TextBox14.Text = Frm.KOD
            Label9.Text = Frm.ADI
        End If
        Frm.Dispose()
        TextBox14.Focus()
        ' Runs whether or not a KOD was returned.
        HOK6_Yukle()
    End Sub


End Class
