''' <summary>
''' Fills the kimyon1.prn template with the form's text box values, writes the result to out.txt and
''' runs baryaz.bat hidden. Button1 does this in one pass: read the template, replace the
''' placeholders, delete any old output, write, launch. On losing focus, each of the two date boxes
''' takes whatever eyaz.eyazdll4.tarih_mi returns.
''' </summary>
Public Class barkod1
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim satir As String = ""
        Dim satir1 As String
        ' File number 1 is reused for out.txt, so it must be closed before that second FileOpen.
        FileOpen(1, "kimyon1.prn", OpenMode.Input)
        While Not EOF(1)

            satir1 = LineInput(1)
            ' LineInput strips line endings, so vbCrLf is added back after each line.
            satir = satir & satir1 & vbCrLf

        End While
        FileClose(1)
        ' Replace swaps every occurrence, and an empty box simply removes the placeholder.
        satir = satir.Replace("#barkod#", TextBox5.Text)
        satir = satir.Replace("#cesitno#", TextBox1.Text)
        satir = satir.Replace("#partino#", TextBox2.Text)
        satir = satir.Replace("#itarih#", TextBox3.Text)
        satir = satir.Replace("#sktarih#", TextBox4.Text)

        If eyaz.eyazdll4.VAR_MI("OUT.TXT") Then
            Kill("OUT.TXT")
        End If
        FileOpen(1, "out.txt", OpenMode.Output)

        ' Trim drops the vbCrLf left after the last line, and Print adds no line ending of its
        ' own.
        satir = Trim(satir)
        Print(1, satir)

        FileClose(1)
        Shell("baryaz.bat", AppWinStyle.Hide)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Dispose()
    End Sub


    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub

    Private Sub TextBox3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.LostFocus
        TextBox3.Text = eyaz.eyazdll4.tarih_mi(TextBox3)
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub

    Private Sub TextBox4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.LostFocus
        TextBox4.Text = eyaz.eyazdll4.tarih_mi(TextBox4)
    End Sub

    Private Sub barkod1_Load(sender As Object, e As EventArgs) Handles Me.Load
        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me)
    End Sub
End Class
