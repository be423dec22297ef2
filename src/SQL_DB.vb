Imports eyaz.eyazdll4

''' <summary>
''' SQL Db İşlemleri (Dışarıya Veri Transferi): writes one table of the database into a data
''' store file (*.vam) in the form that SQL_DB_IC (Dışarıdan Veri Transferi, Geri Yükle) reads back:
''' line 1 the table name, line 2 the column names, line 3 their types, then one line a row with its
''' values as SQL literals; the parts of a line are parted by tabs.
''' </summary>
Public Class SQL_DB

    Private Sub SQL_DB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = New Point(0, 0)
        Dim DT As DataTable = SQL_TABLO("SELECT name FROM sysobjects WHERE (xtype = N'U') ORDER BY name", "T", False, False, False)
        ComboBox1.DisplayMember = "name"
        ComboBox1.ValueMember = "name"
        ComboBox1.DataSource = DT
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedValue Is Nothing Then Exit Sub
        Dim Klasor As String = "C:\"
        If Trim(TextBox1.Text) <> "" Then Klasor = IO.Path.GetDirectoryName(TextBox1.Text)
        TextBox1.Text = IO.Path.Combine(Klasor, ComboBox1.SelectedValue.ToString & ".vam")
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim sv As New SaveFileDialog()
        Dim caz As String = CurDir()
        sv.Filter = "Veri Ambarı Dosyaları (*.vam)|*.vam|Tüm Dosyalar (*.*)|*.*"
        sv.FilterIndex = 1
        sv.FileName = TextBox1.Text
        If sv.ShowDialog() = DialogResult.OK Then
            TextBox1.Text = sv.FileName
        End If
        TextBox1.Focus()
        ChDir(caz)
    End Sub

    ''' <summary>One value as the SQL literal that SQL_DB_IC puts in its INSERT.</summary>
    Public Shared Function Deger_Yaz(ByVal D As Object) As String
        Dim Inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
        If D Is Nothing OrElse IsDBNull(D) Then Return "NULL"
        Select Case True
            Case TypeOf D Is Boolean
                Return If(CBool(D), "1", "0")
            Case TypeOf D Is Date
                Return "'" & CDate(D).ToString("yyyyMMdd HH:mm:ss", Inv) & "'"
            Case TypeOf D Is Byte()
                Return "0x" & BitConverter.ToString(CType(D, Byte())).Replace("-", "")
            Case TypeOf D Is String, TypeOf D Is Guid, TypeOf D Is Char, TypeOf D Is TimeSpan
                ' A line is one row: tabs and line ends inside a text would part it.
                Dim S As String = D.ToString.Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " ")
                Return "N'" & S.Replace("'", "''") & "'"
            Case Else
                Return Convert.ToString(D, Inv)
        End Select
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If ComboBox1.SelectedValue Is Nothing OrElse Trim(TextBox1.Text) = "" Then
            SORU("Uyarı", "Tablo ve dosya adı seçiniz.", "T")
            Exit Sub
        End If
        Dim Tablo As String = ComboBox1.SelectedValue.ToString
        Dim DT As DataTable
        Try
            DT = SQL_TABLO("SELECT * FROM " & Tablo, "T", False, False, False)
        Catch ex As Exception
            SORU("Hata", ex.Message, "T")
            Exit Sub
        End Try

        FARE(Me, 1)
        ProgressBar1.Visible = True
        ProgressBar1.Maximum = Math.Max(DT.Rows.Count, 1)
        ProgressBar1.Value = 0
        Try
            ' The encoding that SQL_DB_IC reads with (FileOpen), without a byte order mark before the table name.
            Dim Kod As System.Text.Encoding = System.Text.Encoding.Default
            If Kod.CodePage = 65001 Then Kod = New System.Text.UTF8Encoding(False)
            Using W As New IO.StreamWriter(TextBox1.Text, False, Kod)
                W.WriteLine(Tablo)
                W.WriteLine(String.Join(vbTab, DT.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
                W.WriteLine(String.Join(vbTab, DT.Columns.Cast(Of DataColumn).Select(Function(c) c.DataType.Name)))
                For Each R As DataRow In DT.Rows
                    W.WriteLine(String.Join(vbTab, R.ItemArray.Select(Function(d) Deger_Yaz(d))))
                    ProgressBar1.Value += 1
                Next
            End Using
        Catch ex As Exception
            FARE(Me, 0)
            ProgressBar1.Visible = False
            SORU("Hata", ex.Message, "T")
            Exit Sub
        End Try
        FARE(Me, 0)
        ProgressBar1.Visible = False
        SORU("Bilgi", "Tablo verme işlemi tamamlandı.", "T")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
