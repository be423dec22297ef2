''' <summary>
''' KARG: only Ana.x_Lisan_Cevrimi (Ana.Lisan_Cevrimi.vb) builds this window, to collect its caption; no menu
''' item or other form opens it or hands it any data, so it holds its caption only.
''' </summary>
Public Class KARG
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Name = "KARG"
        Me.Text = "KARG"
        Me.BackColor = System.Drawing.Color.White
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
    End Sub
End Class
