Imports eyaz.eyazdll4

''' <summary>
''' Yevmiye Madde Numaralama: gives the period's accounting vouchers (muhmas) their journal
''' numbers (a_yevmno) in date order, from the number typed on, in muhmas for the voucher screen
''' and in the approved copy (mizmas) for the journal book.
''' </summary>
Public Class MUH_FSIRA

    Private Sub MUH_FSIRA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = "1"
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub B_NUMARALA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_NUMARALA.Click
        Dim No As Long = CLng(Val(TextBox1.Text))
        Dim DT As DataTable
        If No < 1 Then SORU("Uyarı", "Başlangıç numarası 1 veya daha büyük olmalı.", "T") : TextBox1.Focus() : Exit Sub
        If SORU("Soru ?", "Yevmiye madde numaraları yeniden verilsin mi ?", "EH") <> XL_Evet Then Exit Sub
        FARE(Me, 1)
        Try
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_tur, a_id FROM " & KUL.tper & "muhmas ORDER BY a_tarih, a_tur, a_id")
            For I As Integer = 0 To DT.Rows.Count - 1
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "muhmas SET a_yevmno = @NO WHERE a_tur = @TUR AND a_id = @ID",
                                                     "@NO", No + I, "@TUR", NULN(DT, I, "a_tur"), "@ID", NULN(DT, I, "a_id"))
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "mizmas SET a_yevmno = @NO WHERE a_tur = @TUR AND a_id = @ID",
                                                     "@NO", No + I, "@TUR", NULN(DT, I, "a_tur"), "@ID", NULN(DT, I, "a_id"))
            Next
            Label2.Text = DT.Rows.Count & " fiş numaralandı."
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        FARE(Me, 0)
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub

    ''' <summary>The main menu counted the window as open (U_YONET.EKLE) under its title.</summary>
    Private Sub MUH_FSIRA_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If Me.MdiParent IsNot Nothing Then U_YONET.CIKART("Yevmiye Madde Numaralama")
    End Sub
End Class
