' Builds and sends an HTML e-mail with one file attachment, using the logged-in user's stored SMTP
' settings. On load, a grid is filled with candidate addresses for one customer: its invoice and
' shipping addresses, plus the address of each employee linked to it. Clicking one of two labels
' opens a picker panel and stores in Tikla whether picks go to the To box (1) or the Bcc box (2).
' The grid button or a double-click appends the chosen addresses and resets Tikla. Sending splits
' both boxes on semicolons.
Imports System.Net.Mail
Imports System.Net
Imports eyaz.eyazdll4

Public Class EMailGonder
    ''' <summary>
    ''' When left at 0, no customer query runs, so DT stays an empty table.
    ''' </summary>
    Public CariID As Long = 0
    Public PdfYol As String = ""
    ''' <summary>
    ''' Picker target: 0 is none, 1 is Txt_Kime, 2 is Txt_Bilgi. With 0, a pick adds nothing but
    ''' still closes the panel.
    ''' </summary>
    Dim Tikla As Integer = 0
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Panel1.Visible = False
    End Sub

    Private Sub EMailGonder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim NEWSQL As String
        Dim DT As New DataTable
        Dim RcDt As New DataTable
        Dim RowCount As Integer = 0
        Dim FontA As New Font("Arial", 8, FontStyle.Bold)

        XGrid1.X_Kolon_Ekle("T", 1, "Referans", "a_ref", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontA)
        XGrid1.X_Kolon_Ekle("T", 2, "E-Mail", "a_email", 300, 300, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontA)

        ' The LEFT OUTER JOIN returns one row per linked employee, with the customer's invoice and
        ' shipping columns repeated on each. A customer with no employees still yields one row,
        ' with empty employee fields.
        If CariID <> 0 Then
            NEWSQL = ""
            NEWSQL = "SELECT     calisan.a_adi, calisan.a_email, cari.a_femail, cari.a_semail"
            NEWSQL = NEWSQL & " FROM " & KUL.tfrm & "cari AS cari LEFT OUTER JOIN"
            NEWSQL = NEWSQL & " " & KUL.tfrm & "calisan as calisan ON cari.a_id = calisan.a_mus_id"
            NEWSQL = NEWSQL & "  WHERE (cari.a_id = " & CariID & ")"
            DT = SQL_TABLO(NEWSQL, "t", False, False, False)
        End If

        RcDt.Columns.Add("a_ref", GetType(String))
        RcDt.Columns.Add("a_email", GetType(String))
        ' The invoice and shipping addresses are read from row 0 only, because they repeat on
        ' every joined row, so each appears in the grid at most once.
        If NULA(DT, 0, "a_femail") <> "" Then RcDt.Rows.Add("Fatura Mail Adresi", NULA(DT, 0, "a_femail"))
        If NULA(DT, 0, "a_semail") <> "" Then RcDt.Rows.Add("Sevk Mail Adresi", NULA(DT, 0, "a_semail"))

        Dim itl3 As Integer = DT.Rows.Count - 1
        RowCount = 0
        ' Adds every employee row whose a_email is non-empty. For example, three employees with
        ' one blank address add two rows after the customer rows.
        While (RowCount <= itl3)
            If NULA(DT, RowCount, "a_email") <> "" Then RcDt.Rows.Add(NULA(DT, RowCount, "a_adi"), NULA(DT, RowCount, "a_email"))
            RowCount = RowCount + 1
        End While

        XGrid1.DataSource = RcDt
    End Sub

    Private Sub Label16_Click(sender As Object, e As EventArgs) Handles Label16.Click
        Tikla = 1
        ' Both labels open the panel with the same size and position; only the Tikla value
        ' differs.
        Panel1.Size = New Point(631, 270)
        Panel1.Location = New Point(93, 90)
        Panel1.Visible = True
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Tikla = 2
        Panel1.Size = New Point(631, 270)
        Panel1.Location = New Point(93, 90)
        Panel1.Visible = True
    End Sub

    Private Sub Btn_Cikis_Click(sender As Object, e As EventArgs) Handles Btn_Cikis.Click
        ' Disposing closes the form without sending.
        Me.Dispose()
    End Sub

    Private Sub Btn_Gonder_Click(sender As Object, e As EventArgs) Handles Btn_Gonder.Click
        Dim NEWSQL As String
        Dim rtdt As New DataTable

        NEWSQL = ""
        ' Only row 0 of the settings for user code KUL.KOD is used for the sender, server, port
        ' and credentials.
        NEWSQL = "SELECT a_eposta, a_username, a_userpass, a_smtpuri, a_smtpprt, a_caption"
        NEWSQL &= " FROM tbl_user_mail"
        NEWSQL &= " WHERE a_userid=" & KUL.KOD
        rtdt = SQL_TABLO(NEWSQL, "T", False, False, False)

        Dim msaj As New MailMessage

        Try
        msaj.From = New MailAddress(NULA(rtdt, 0, "a_eposta"))

        Dim ck As String()
        ck = Txt_Kime.Text.Split(";")
        Dim c As Integer = 0
        For c = 0 To ck.Length - 1
            If ck(c) <> "" Then msaj.To.Add(ck(c))
        Next

        ck = Txt_Bilgi.Text.Split(";")
        For c = 0 To ck.Length - 1
            If ck(c) <> "" Then msaj.Bcc.Add(ck(c))
        Next

        ' The text typed in Txt_Mesaj is interpreted as HTML.
        msaj.IsBodyHtml = True
        msaj.Subject = Txt_Konu.Text
        msaj.Body = Txt_Mesaj.Text
        msaj.BodyEncoding = System.Text.Encoding.UTF8

        Dim ek As System.Net.Mail.Attachment
        ' PdfYol must be set by the caller to an existing file. A missing file is reported by the
        ' Catch below.
        ek = New System.Net.Mail.Attachment(PdfYol)
        msaj.Attachments.Add(ek)

        ' Using disposes the client after Send. The message, and with it the attachment, is
        ' disposed in Finally.
        Using smtp As New SmtpClient(NULA(rtdt, 0, "a_smtpuri"), NULN(rtdt, 0, "a_smtpprt"))
        smtp.UseDefaultCredentials = False
        smtp.Credentials = New NetworkCredential(NULA(rtdt, 0, "a_username"), NULA(rtdt, 0, "a_userpass"))
        smtp.DeliveryMethod = SmtpDeliveryMethod.Network

            smtp.Send(msaj)
        End Using
            ' Reached only when Send returns without an exception.
            MKUTU("Mail Gönderildi", "T", "Bilgi")
        Catch ex As Exception
            ' Any failure along the way (no settings row, a bad address, a missing file or an SMTP
            ' error) shows the full exception text.
            MKUTU(ex.ToString, "T", "Uyarı")
        Finally
            msaj.Dispose()
        End Try

    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim RowCount As Integer = 0

        RowCount = 0
        Dim itl As Integer = XGrid1.Rows.Count - 1
        While RowCount <= itl
            ' Only rows that are both selected and have a non-empty address are appended, in grid
            ' order.
            If XGrid1.Rows(RowCount).Selected And NULA(XGrid1, RowCount, "a_email") <> "" Then
                Select Case Tikla
                    Case 1
                        If Txt_Kime.Text = "" Then
                            Txt_Kime.Text = NULA(XGrid1, RowCount, "a_email") & ";"
                        Else
                            If Txt_Kime.Text.Substring(Txt_Kime.Text.Length - 1, 1) = ";" Then
                                Txt_Kime.Text = Txt_Kime.Text & NULA(XGrid1, RowCount, "a_email") & ";"
                            Else
                                Txt_Kime.Text = Txt_Kime.Text & ";" & NULA(XGrid1, RowCount, "a_email") & ";"
                            End If
                        End If
                    Case 2
                        If Txt_Bilgi.Text = "" Then
                            Txt_Bilgi.Text = NULA(XGrid1, RowCount, "a_email") & ";"
                        Else
                            If Txt_Bilgi.Text.Substring(Txt_Bilgi.Text.Length - 1, 1) = ";" Then
                                Txt_Bilgi.Text = Txt_Bilgi.Text & NULA(XGrid1, RowCount, "a_email") & ";"
                            Else
                                Txt_Bilgi.Text = Txt_Bilgi.Text & ";" & NULA(XGrid1, RowCount, "a_email") & ";"
                            End If
                        End If
                End Select
            End If
            RowCount = RowCount + 1
        End While
        ' Reset so the next pick needs a fresh label click.
        Tikla = 0
        Panel1.Visible = False
    End Sub

    Private Sub XGrid1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles XGrid1.XGrid_DoubleClick
        ' Adds only the row given by XGrid1.X_Secili_Satir, with the same separator handling as
        ' SimpleButton1_Click.
        If NULA(XGrid1, XGrid1.X_Secili_Satir, "a_email") <> "" Then
            Select Case Tikla
                Case 1
                    If Txt_Kime.Text = "" Then
                        Txt_Kime.Text = NULA(XGrid1, XGrid1.X_Secili_Satir, "a_email") & ";"
                    Else
                        If Txt_Kime.Text.Substring(Txt_Kime.Text.Length - 1, 1) = ";" Then
                            Txt_Kime.Text = Txt_Kime.Text & NULA(XGrid1, XGrid1.X_Secili_Satir, "a_email") & ";"
                        Else
                            Txt_Kime.Text = Txt_Kime.Text & ";" & NULA(XGrid1, XGrid1.X_Secili_Satir, "a_email") & ";"
                        End If
                    End If
                Case 2
                    If Txt_Bilgi.Text = "" Then
                        Txt_Bilgi.Text = NULA(XGrid1, XGrid1.X_Secili_Satir, "a_email") & ";"
                    Else
                        If Txt_Bilgi.Text.Substring(Txt_Bilgi.Text.Length - 1, 1) = ";" Then
                            Txt_Bilgi.Text = Txt_Bilgi.Text & NULA(XGrid1, XGrid1.X_Secili_Satir, "a_email") & ";"
                        Else
                            Txt_Bilgi.Text = Txt_Bilgi.Text & ";" & NULA(XGrid1, XGrid1.X_Secili_Satir, "a_email") & ";"
                        End If
                    End If
            End Select
        End If
        Tikla = 0
        Panel1.Visible = False
    End Sub
End Class
