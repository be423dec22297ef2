Imports eyaz.eyazdll4

''' <summary>
''' Rapor Sunucusu Parametreleri: the one row of tbl_raserver (the report server, its database and
''' user, the report folder that SQL_DB_GUNCELLE unpacks the reports into, and the FTP account). Each
''' text box carries its column in its Tag. Kaydet keeps the table at one row, as
''' genel.RaporYoluRaServerKaydet does.
''' </summary>
Public Class r_prm

    Private Function Kutular() As TextBox()
        Return {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9}
    End Function

    Private Sub r_prm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DT As DataTable = SQL_TABLO("SELECT a_ip, a_user, a_pas, a_dataname, a_rapyol, a_fadres, a_fport, a_fuser, a_fpass FROM tbl_raserver", "T", False, False, False)
        For Each T As TextBox In Kutular()
            T.Text = NULA(DT, 0, CStr(T.Tag))
        Next
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub B_KAYDET_Click(sender As Object, e As EventArgs) Handles B_KAYDET.Click
        Dim Sql As String = "INSERT INTO tbl_raserver (a_ip, a_user, a_pas, a_dataname, a_rapyol, a_fadres, a_fport, a_fuser, a_fpass)"
        Sql &= " VALUES (@a_ip, @a_user, @a_pas, @a_dataname, @a_rapyol, @a_fadres, @a_fport, @a_fuser, @a_fpass)"
        Dim Prm As New List(Of Object)
        For Each T As TextBox In Kutular()
            Prm.Add("@" & CStr(T.Tag)) : Prm.Add(Trim(T.Text))
        Next
        Try
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_raserver")
            Global.SqlServer.Veritabani.Calistir(B_SQL, Sql, Prm.ToArray)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        SORU("Bilgi", "Kaydedildi.", "T")
        Me.Close()
    End Sub

    Private Sub B_CIKIS_Click(sender As Object, e As EventArgs) Handles B_CIKIS.Click
        Me.Close()
    End Sub
End Class
