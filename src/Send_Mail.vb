' Sends an email using the current user's stored mail settings. On load, it reads the user's row
' from tbl_user_mail; if there is no row or its address is blank, it disables the send button and
' shows Label3. The send handler first requires all three text boxes. It then reads the same row
' again and passes that row's address, credentials, caption, server and port, with the entered
' recipient, subject and body, to E_Posta_Yolla.
Imports eyaz
Public Class Send_Mail

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        ' Closing disposes the form itself rather than only hiding it.
        MyBase.Dispose()
    End Sub


    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        Dim LS_SQL As String = ""
        Dim LS_TBL As New DataTable
        Dim LS_RETVAL As Long = 0

        ' The checks run in field order and stop at the first empty box, moving focus there.
        If TextBox1.Text = "" Then
            MKUTU("E-Posta Boş Olamaz.", "T", "Uyarı")
            TextBox1.Focus()
            Exit Sub
        End If

        If TextBox2.Text = "" Then
            MKUTU("Konu Boş Olamaz.", "T", "Uyarı")
            TextBox2.Focus()
            Exit Sub
        End If

        If TextBox3.Text = "" Then
            MKUTU("Mesaj Boş Olamaz.", "T", "Uyarı")
            TextBox3.Focus()
            Exit Sub
        End If

        LS_SQL = "SELECT a_userid, a_eposta, a_username, a_userpass, a_smtpuri, a_smtpprt, a_caption"
        LS_SQL += " FROM tbl_user_mail"
        ' Val turns KUL.KOD into a number, so a non-numeric code filters on 0.
        LS_SQL += " WHERE(a_userid = " & Val(KUL.KOD) & ")"

        ' The settings are read again here rather than kept from Load, so the checks below repeat
        ' Load's.
        LS_TBL = SQL_TABLO(LS_SQL, "T", False, False, False)

        If LS_TBL.Rows.Count = 0 Then
            MKUTU("Kullanıcı E-Posta Ayarları Bulunamadı", "T", "Uyarı")
        Else
            If Trim(NULA(LS_TBL, 0, "a_eposta")) = "" Then
                MKUTU("Kullanıcı E-Posta Ayarları Geçersiz.", "T", "Uyarı")
            Else
                ' RadioButton1 gives mode 0, and any other selection gives mode 1, which is passed
                ' as the first argument of E_Posta_Yolla.
                If RadioButton1.Checked = True Then
                    LS_RETVAL = 0
                Else
                    LS_RETVAL = 1
                End If

                ' Only row 0 is used, even if several rows match the user.
                If E_Posta_Yolla(LS_RETVAL, NULA(LS_TBL, 0, "a_eposta"), TextBox1.Text, TextBox2.Text, TextBox3.Text, NULA(LS_TBL, 0, "a_username"), NULA(LS_TBL, 0, "a_userpass"), NULA(LS_TBL, 0, "a_caption"), NULA(LS_TBL, 0, "a_smtpuri"), NULN(LS_TBL, 0, "a_smtpprt"), 0, "") = True Then
                    MKUTU("E-Posta Sunucuya Gönderildi.", "T", "Bilgi")
                Else
                    MKUTU("E-Posta Gönderilemiyor.", "T", "Uyarı")
                End If
            End If
        End If
    End Sub

    Private Sub Send_Mail_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim LS_SQL As String = ""
        Dim LS_TBL As New DataTable

        LS_SQL = "SELECT a_userid, a_eposta, a_username, a_userpass, a_smtpuri, a_smtpprt, a_caption"
        LS_SQL += " FROM tbl_user_mail"
        LS_SQL += " WHERE(a_userid = " & Val(KUL.KOD) & ")"

        LS_TBL = SQL_TABLO(LS_SQL, "T", False, False, False)

        ' A missing row and a blank address lead to the same state, with sending disabled and
        ' Label3 shown.
        If LS_TBL.Rows.Count = 0 Then
            B_KAYIT.Enabled = False
            Me.Label3.Visible = True
        Else
            If Trim(NULA(LS_TBL, 0, "a_eposta")) = "" Then
                B_KAYIT.Enabled = False
                Me.Label3.Visible = True
            Else
            End If
        End If

    End Sub
End Class
