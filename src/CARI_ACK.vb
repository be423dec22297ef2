''' <summary>
''' Form that shows the two note texts passed in through ACK and ACK2, and on save writes both
''' edited texts to the a_ack and a_ack2 columns of the cari row whose a_id equals IDD.
''' </summary>
Public Class Cari_Ack
    Public IDD As Long = 0
    Public ACK As String = ""
    Public ACK2 As String = ""
    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        Me.Dispose()
    End Sub

    Private Sub Cari_Ack_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.Text = ACK
        TextBox2.Text = ACK2
    End Sub

    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        Dim SQLs As String = ""
        SQLs = "UPDATE " & eyaz.eyazdll4.KUL.tfrm & "cari"
        SQLs = SQLs & " SET"
        ' Each single quote is doubled so the text stays inside the N'...' literal.
        SQLs = SQLs & " a_ack = N'" & Replace(TextBox1.Text, "'", "''") & "',"
        SQLs = SQLs & " a_ack2 = N'" & Replace(TextBox2.Text, "'", "''") & "' "
        SQLs = SQLs & " WHERE a_id=" & IDD
        eyaz.eyazdll4.SQL_KOS(SQLs, False)
        Me.Dispose()
    End Sub
End Class
