Imports eyaz.eyazdll4

''' <summary>
''' The user's management panel (genel.U_YONET): each program window tells it when it opens
''' (EKLE) and closes (CIKART); Ana asks how many are still open (I_SAYI) before it ends, and its
''' menu shows the list.
''' </summary>
Public Class A_YONET
    Private Acik As New List(Of String)

    Public Sub EKLE(ByVal Adi As String)
        Acik.Add(Adi)
        Liste_Yenile()
    End Sub

    ''' <summary>Removes one entry of that name; a name that is not open changes nothing.</summary>
    Public Sub CIKART(ByVal Adi As String)
        Acik.Remove(Adi)
        Liste_Yenile()
    End Sub

    Public Function I_SAYI() As Integer
        Return Acik.Count
    End Function

    Private Sub Liste_Yenile()
        ListBox1.Items.Clear()
        For Each Adi As String In Acik
            ListBox1.Items.Add(Adi)
        Next
    End Sub

    Private Sub A_YONET_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Liste_Yenile()
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Visible = False
    End Sub
End Class
