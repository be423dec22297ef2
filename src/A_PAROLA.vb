' Changes the signed-in user's password. The old password is checked inside the UPDATE's WHERE, so
' the row changes only when both the id and the old password match.
Imports eyaz.eyazdll4

''' <summary>The signed-in user changes the password GIRIS checks (tbl_user.a_sifre), giving the old one first.</summary>
Public Class A_PAROLA
    Private Sub A_PAROLA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim Sayi As Integer
        ' The blank test trims, but the untrimmed TextBox2 text is what gets stored.
        If Trim(TextBox2.Text) = "" Then SORU("Uyarı", "Boş şifre verilemez", "T") : TextBox2.Focus() : Exit Sub
        If TextBox2.Text <> TextBox3.Text Then SORU("Uyarı", "Yeni şifreler birbirini tutmuyor.", "T") : TextBox3.Focus() : Exit Sub
        Try
            ' The returned count is read as rows changed. A count of 0 means no row had this id
            ' and old password.
            Sayi = Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE tbl_user SET a_sifre = @YENI WHERE a_id = @ID AND a_sifre = @ESKI",
                                                        "@YENI", TextBox2.Text, "@ID", CLng(Val(KUL.KOD)), "@ESKI", TextBox1.Text)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        If Sayi = 0 Then
            SORU("Uyarı", "Eski şifre hatalı.", "T")
            TextBox1.Focus()
        Else
            MKUTU("Şifre Değiştirildi", "T", "Bilgi")
            Me.Close()
        End If
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class
