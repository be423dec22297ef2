Imports eyaz.eyazdll4

''' <summary>
''' Muhasebeci Bilgileri: the accountant who prepares the returns (tbl_muhbilgi, row a_id = 1,
''' which the e-return export reads). Kaydet writes the row, adding it the first time.
''' </summary>
Public Class muhasebeci
    ''' <summary>Column and caption of each field, in the order of the boxes.</summary>
    Private ReadOnly Alanlar As String()() = {
        New String() {"a_verginosu", "Vergi Numarası"}, New String() {"a_tckimlik", "T.C. Kimlik No"},
        New String() {"a_adi", "Adı"}, New String() {"a_soyadi", "Soyadı"}, New String() {"a_sicilno", "Oda Sicil No"},
        New String() {"a_eposta", "E-Posta"}, New String() {"a_alankod", "Telefon Alan Kodu"}, New String() {"a_telefon", "Telefon"}}
    ''' <summary>
    ''' Filled once at load in Alanlar order; Kaydet reads the boxes by that index.
    ''' </summary>
    Private Kutular As New List(Of TextBox)

    Private Sub muhasebeci_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DT As DataTable
        For I As Integer = 0 To Alanlar.Length - 1
            Dim L As New Label With {.Location = New Point(8, 40 + I * 28), .Size = New Size(130, 20), .Text = Alanlar(I)(1)}
            Dim T As New TextBox With {.Location = New Point(140, 37 + I * 28), .Size = New Size(260, 23), .MaxLength = 255, .TabIndex = I}
            Panel2.Controls.Add(L)
            Panel2.Controls.Add(T)
            Kutular.Add(T)
        Next
        Try
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM tbl_muhbilgi WHERE a_id = 1")
            For I As Integer = 0 To Alanlar.Length - 1
                Kutular(I).Text = Trim(NULA(DT, 0, Alanlar(I)(0)))
            Next
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim Prm As New List(Of Object)
        Dim Kume As String = "", Kolon As String = "a_id", Deg As String = "1"
        For I As Integer = 0 To Alanlar.Length - 1
            Prm.Add("@A" & I) : Prm.Add(Trim(Kutular(I).Text))
            Kume &= If(I = 0, "", ", ") & Alanlar(I)(0) & " = @A" & I
            ' After the loop Kume reads "a_verginosu = @A0, a_tckimlik = @A1, ...", and the insert
            ' lists a_id first with the fixed value 1.
            Kolon &= ", " & Alanlar(I)(0) : Deg &= ", @A" & I
        Next
        Try
            ' The affected-row count decides: 0 means row 1 does not exist yet, so the same
            ' parameter array feeds the insert.
            If Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE tbl_muhbilgi SET " & Kume & " WHERE a_id = 1", Prm.ToArray) = 0 Then
                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_muhbilgi (" & Kolon & ") VALUES (" & Deg & ")", Prm.ToArray)
            End If
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        SORU("Bilgi", "Kayıt tamamlandı.", "T")
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class
