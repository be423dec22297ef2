Imports eyaz.eyazdll4

''' <summary>
''' Cari Taksit İşlemleri: the installments of the customer in Label2 (id in its Tag, code in its
''' text, name in Label3), each with its due date, amount, paid and left (takdet), and the
''' payments made against them (takdetode).
''' </summary>
Public Class TAKSIT_ISLEM

    Private Sub TAKSIT_ISLEM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Cari As Long = CLng(Val(If(Label2.Tag, 0).ToString))
        Dim SQL As String
        Try
            SQL = "SELECT a_tur, a_id, a_fisno, a_sira, a_ttarih, a_borcu, a_odenen, a_kalan, a_otarih, a_ack FROM " & KUL.tper & "takdet"
            SQL &= " WHERE a_cari = @CARI ORDER BY a_ttarih, a_tur, a_id, a_sira"
            Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, "@CARI", Cari)
            DGV1.DataSource = DT
            SQL = "SELECT O.a_otarih, O.a_fisno, O.a_sira, O.a_odenen, O.a_odetur, O.a_ack FROM " & KUL.tper & "takdetode AS O INNER JOIN " & KUL.tper & "takdet AS T"
            SQL &= " ON O.a_tur = T.a_tur AND O.a_id = T.a_id AND O.a_sira = T.a_sira WHERE T.a_cari = @CARI ORDER BY O.a_otarih"
            DGV2.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, "@CARI", Cari)
            Dim Borc, Odenen As Double
            For I As Integer = 0 To DT.Rows.Count - 1
                Borc += NULD(DT, I, "a_borcu") : Odenen += NULD(DT, I, "a_odenen")
            Next
            Label1.Text = "Taksit Toplamı : " & Format(Borc, "##,##0.00") & "   Ödenen : " & Format(Odenen, "##,##0.00") & "   Kalan : " & Format(Borc - Odenen, "##,##0.00")
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class
