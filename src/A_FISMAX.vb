Imports eyaz.eyazdll4

''' <summary>
''' Belge Numaraları: the number counters of the period's document types (maxid: a_tur group, a_id
''' type, a_adi name, a_max the last number given, a_belgeno the last document number), from which the
''' documents take their next number. Kaydet writes the counters and document numbers typed.
''' </summary>
Public Class A_FISMAX
    Private Sayaclar As DataTable

    Private Sub A_FISMAX_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Getir()
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Getir()
        Try
            Sayaclar = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_tur, a_id, a_adi, a_max, a_belgeno FROM " & KUL.tper & "maxid ORDER BY a_tur, a_id")
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        DGV1.DataSource = Sayaclar
        For Each K As String In {"a_tur", "a_id", "a_adi"}
            DGV1.Columns(K).ReadOnly = True
        Next
        DGV1.Columns("a_tur").HeaderText = "Grup"
        DGV1.Columns("a_id").HeaderText = "Tür"
        DGV1.Columns("a_adi").HeaderText = "Belge"
        DGV1.Columns("a_max").HeaderText = "Son Numara"
        DGV1.Columns("a_belgeno").HeaderText = "Son Belge No"
    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        If Sayaclar Is Nothing Then Exit Sub
        DGV1.EndEdit()
        Try
            For Each R As DataRow In Sayaclar.Rows
                If R.RowState <> DataRowState.Modified Then Continue For
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "maxid SET a_max = @MAX, a_belgeno = @BNO WHERE a_tur = @TUR AND a_id = @ID",
                    "@MAX", CLng(Val(R("a_max").ToString)), "@BNO", R("a_belgeno"), "@TUR", R("a_tur"), "@ID", R("a_id"))
            Next
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        Sayaclar.AcceptChanges()
        SORU("Bilgi", "Belge numaraları kaydedildi.", "T")
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class
