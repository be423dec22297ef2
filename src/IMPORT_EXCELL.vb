' Reads a workbook into a DataSet, lists its sheets in ComboBox2 and shows the chosen sheet in
' DGV1. Button1 then takes the sheet bound to the grid and the table picked in ComboBox1 and
' matches sheet captions to the table's columns. It inserts every row through one parameterized
' statement. The workbook stays in Kitap between these steps, so a sheet can be picked only after
' Button3 has read a file.
Imports eyaz.eyazdll4

''' <summary>
''' Excel Verisi Oku (opened from SQL_DB_IC): reads the sheets of an Excel workbook (genel.GetDataFromExcel,
''' the Jet provider) and writes the rows of the chosen sheet into the chosen table: each sheet column
''' whose caption is a column name of the table goes into that column; the other sheet columns are left out.
''' </summary>
Public Class IMPORT_EXCELL
    ''' <summary>
    ''' Stays Nothing until a read succeeds, and the sheet picker checks for that before binding.
    ''' </summary>
    Private Kitap As DataSet

    Private Sub IMPORT_EXCELL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = New Point(0, 0)
        ComboBox1.DisplayMember = "name"
        ComboBox1.ValueMember = "name"
        ' Only user tables (xtype U) are listed, and the name serves as both display and value, so
        ' Button1 reads the target table straight from SelectedValue.
        ComboBox1.DataSource = SQL_TABLO("SELECT name FROM sysobjects WHERE (xtype = N'U') ORDER BY name", "T", False, False, False)
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim op As New OpenFileDialog()
        ' The current directory is saved and restored afterwards, since the file dialog may change
        ' it.
        Dim caz As String = CurDir()
        op.Filter = "Excel Dosyaları (*.xls)|*.xls|Tüm Dosyalar (*.*)|*.*"
        op.FilterIndex = 1
        If op.ShowDialog() = DialogResult.OK Then
            TextBox1.Text = op.FileName
        End If
        ChDir(caz)
        TextBox1.Focus()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If Not IO.File.Exists(TextBox1.Text) Then
            SORU("Uyarı", "Dosya bulunamadı.", "T")
            Exit Sub
        End If
        FARE(Me, 1)
        Try
            Kitap = GetDataFromExcel(TextBox1.Text)
        Catch ex As Exception
            FARE(Me, 0)
            SORU("Hata", ex.Message, "T")
            Exit Sub
        End Try
        FARE(Me, 0)
        ComboBox2.Items.Clear()
        For Each T As DataTable In Kitap.Tables
            ComboBox2.Items.Add(T.TableName)
        Next
        If ComboBox2.Items.Count > 0 Then ComboBox2.SelectedIndex = 0
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        If Kitap Is Nothing OrElse ComboBox2.SelectedItem Is Nothing Then Exit Sub
        DGV1.DataSource = Kitap.Tables(ComboBox2.SelectedItem.ToString)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Sayfa As DataTable = TryCast(DGV1.DataSource, DataTable)
        If Sayfa Is Nothing OrElse ComboBox1.SelectedValue Is Nothing Then
            SORU("Uyarı", "Sayfa ve tablo seçiniz.", "T")
            Exit Sub
        End If
        Dim Tablo As String = ComboBox1.SelectedValue.ToString
        Dim Kolonlar As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL,
            "SELECT syscolumns.name FROM syscolumns INNER JOIN sysobjects ON syscolumns.id = sysobjects.id WHERE LOWER(sysobjects.name) = LOWER(@TABLO)", "@TABLO", Tablo)
        Dim Alanlar As New List(Of String)
        For Each C As DataColumn In Sayfa.Columns
            For Each K As DataRow In Kolonlar.Rows
                ' Matching ignores case and trims the sheet caption. The untrimmed caption is kept
                ' so row values can still be read, and the trimmed form names the column in the
                ' statement. For example, " a_kod " reads R(" a_kod ") and writes a_kod.
                If String.Equals(CStr(K("name")), Trim(C.ColumnName), StringComparison.OrdinalIgnoreCase) Then Alanlar.Add(C.ColumnName) : Exit For
            Next
        Next
        If Alanlar.Count = 0 Then
            SORU("Uyarı", "Sayfanın sütun başlıkları tablonun alanlarıyla eşleşmiyor.", "T")
            Exit Sub
        End If

        ' Parameters follow the order of Alanlar, so two matches give "INSERT INTO T (a_kod,
        ' a_adi) VALUES (@P0, @P1)".
        Dim SQL As String = "INSERT INTO " & Tablo & " (" & String.Join(", ", Alanlar.Select(Function(a) Trim(a))) & ") VALUES (" &
                            String.Join(", ", Enumerable.Range(0, Alanlar.Count).Select(Function(i) "@P" & i)) & ")"
        FARE(Me, 1)
        ProgressBar1.Visible = True
        ' A maximum of at least 1 keeps the bar valid for an empty sheet.
        ProgressBar1.Maximum = Math.Max(Sayfa.Rows.Count, 1)
        ProgressBar1.Value = 0
        Dim Hata As Integer = 0
        Dim Son_Hata As String = ""
        For Each R As DataRow In Sayfa.Rows
            Dim Prm As New List(Of Object)
            For I As Integer = 0 To Alanlar.Count - 1
                Prm.Add("@P" & I) : Prm.Add(R(Alanlar(I)))
            Next
            ' A failing row is counted and skipped, and the remaining rows are still inserted.
            Try
                Global.SqlServer.Veritabani.Calistir(B_SQL, SQL, Prm.ToArray)
            Catch ex As Exception
                Hata += 1
                Son_Hata = ex.Message
            End Try
            ProgressBar1.Value += 1
        Next
        FARE(Me, 0)
        ProgressBar1.Visible = False
        ' The message shows succeeded over total; 10 rows with 2 failures gives "8 / 10" plus the
        ' last error text.
        SORU("Bilgi", "Aktarım tamamlandı. " & (Sayfa.Rows.Count - Hata) & " / " & Sayfa.Rows.Count & If(Son_Hata = "", "", vbNewLine & Son_Hata), "T")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
