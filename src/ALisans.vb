''' <summary>
''' ALisans: only Ana.x_Lisan_Cevrimi (Ana.Lisan_Cevrimi.vb) builds this window, to collect its caption; no menu
''' item or other form opens it or hands it any data, so it holds its caption only.
''' A licence window: it checks, sets or passes no licence; the program's licence checks stay where they are.
''' </summary>
Public Class ALisans
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Name = "ALisans"
        Me.Text = "ALisans"
        Me.BackColor = System.Drawing.Color.White
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
    End Sub
End Class
