Imports eyaz
Imports eyaz.eyazdll4
Imports SqlServer

''' <summary>
''' Picks one of the user-defined reports of class X_SINIF (TBL_FR_RAP) and runs it for the document
''' X_Tur / X_Id of the customer CariId.
''' </summary>
Public Class Fr_rapor_Sec
    Public X_SINIF As Long = 0
    Public X_Tur As Long = 0
    Public X_Id As Long = 0
    Public CariId As Long = 0

    Private Sub Fr_rapor_Sec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Lisan_Yukle("T-SET", Me)
        DGV1.DataSource = Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi, a_dosya FROM TBL_FR_RAP WHERE a_sinif = @SINIF ORDER BY a_adi", "@SINIF", X_SINIF)
    End Sub

    Private Sub Sec()
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        Rapor_Calistir(Val(NULA(DGV1, DGV1.CurrentRow.Index, "a_id")), X_Tur, X_Id, CariId)
        Me.Close()
    End Sub

    Private Sub B_SEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SEC.Click
        Sec()
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        Sec()
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class
