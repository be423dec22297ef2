Imports eyaz.eyazdll4

''' <summary>
''' Extra notes of one saved document, kept in the period's nots table under the document's
''' type (FTUR.Tag, nots.a_tur) and id (TextBox7.Tag, nots.a_id). With "uyarılsın" checked the
''' document shows that it has notes when it is opened (nots.a_uyar = 1).
''' </summary>
Public Class EK_NOTLAR

    Private Function Tur() As Long
        Return CLng(Val(If(FTUR.Tag, 0).ToString))
    End Function

    Private Function Belge() As Long
        Return CLng(Val(If(TextBox7.Tag, 0).ToString))
    End Function

    ''' <summary>Reads the note of the document that the caller set in FTUR.Tag and TextBox7.Tag.</summary>
    Public Sub not_oku()
        Dim DT As DataTable
        TextBox1.Text = ""
        CheckBox1.Checked = False
        Try
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_not, a_uyar FROM " & KUL.tper & "nots WHERE a_tur = @TUR AND a_id = @ID", "@TUR", Tur(), "@ID", Belge())
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        If DT.Rows.Count > 0 Then
            TextBox1.Text = NULA(DT, 0, "a_not")
            CheckBox1.Checked = (NULN(DT, 0, "a_uyar") = 1)
        End If
    End Sub

    Private Sub XKAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XKAYIT.Click
        Dim Uyar As Integer = If(CheckBox1.Checked, 1, 0)
        Try
            ' One note a document: the old one is replaced.
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "nots WHERE a_tur = @TUR AND a_id = @ID", "@TUR", Tur(), "@ID", Belge())
            If Trim(TextBox1.Text) <> "" Then
                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "nots (a_tur, a_id, a_not, a_uyar) VALUES (@TUR, @ID, @NOT, @UYAR)", "@TUR", Tur(), "@ID", Belge(), "@NOT", TextBox1.Text, "@UYAR", Uyar)
            End If
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        Me.Close()
    End Sub

    Private Sub XSIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XSIL.Click
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") <> XL_Evet Then Exit Sub
        Try
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "nots WHERE a_tur = @TUR AND a_id = @ID", "@TUR", Tur(), "@ID", Belge())
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        TextBox1.Text = ""
        CheckBox1.Checked = False
    End Sub

    Private Sub XCIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XCIK.Click
        Me.Close()
    End Sub

    Private Sub EK_NOTLAR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Lisan_Yukle("T-SET", Me)
    End Sub
End Class
