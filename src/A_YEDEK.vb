Imports eyaz.eyazdll4

''' <summary>
''' Backs the program's database (the catalog of B_SQL) up into a file with BACKUP DATABASE and
''' records the time in tbl_yedekinfo, whose latest date Ana compares with parameter 039 when it
''' opens.
''' </summary>
Public Class A_YEDEK
    Private Katalog As String = ""

    Private Sub A_YEDEK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Katalog = New System.Data.SqlClient.SqlConnectionStringBuilder(B_SQL).InitialCatalog
        Catch ex As Exception
            Katalog = ""
        End Try
        TextBox1.Text = "C:\T-SET\YEDEK\" & Katalog & "_" & Format(Now, "yyyyMMdd_HHmm") & ".bak"
        Label2.Text = SQL_DB_Bilgi()
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        If Katalog = "" Or Trim(TextBox1.Text) = "" Then Exit Sub
        FARE(Me, 1)
        Try
            Global.SqlServer.Veritabani.Calistir(B_SQL, "BACKUP DATABASE [" & Katalog.Replace("]", "]]") & "] TO DISK = @YOL WITH INIT", "@YOL", Trim(TextBox1.Text))
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_yedekinfo (a_tarih) VALUES (@TARIH)", "@TARIH", Now)
        Catch ex As Exception
            FARE(Me, 0)
            MKUTU("Yedek alınamadı : " & ex.Message, "T", "Hata")
            Exit Sub
        End Try
        FARE(Me, 0)
        MKUTU("Yedek Alındı", "T", "Bilgi")
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class
