' Shows the notes attached to one account's stkhmas rows in a read-only DataGrid, filtered by a
' combo box on the a_uyar flag, and lets the user change that flag on the selected note. The
' account id comes from C_ID.Tag, which must be set before the form loads. On load the combo is
' filled, the grid's column styles are built, the account's code and name are looked up, and the
' query runs; changing the combo reruns it. Selecting a cell copies the note and its flag into
' TextBox1 and the radio buttons, and Button3 writes the radio choice back to the nots row and
' reloads.
Imports eyaz.eyazdll4

Public Class CARI_NOTLARI
    ''' <summary>
    ''' Builds one table style mapped to "veri_not", the table name NOT_BUL passes to SQL_TABLO, so
    ''' the style only takes effect while those names match. The handlers read cells by position (0
    ''' = Not_Tur, 1 = Not_Id, 7 = Notlar, 8 = a_uyar) in the order styles are added here, so
    ''' inserting or reordering a style shifts those lookups.
    ''' </summary>
    Public Sub dg1_init()
        Dim dgt1(18) As DataGridTextBoxColumn
        Dim ts1 As New DataGridTableStyle
        With ts1
            .AlternatingBackColor = Color.LightSteelBlue
            .BackColor = Color.White
            .ForeColor = Color.Black
            .GridLineColor = Color.DimGray
            .HeaderBackColor = Color.DimGray
            .HeaderFont = New Font("Tahoma", 8, FontStyle.Bold)
            .HeaderForeColor = Color.Lavender
            .SelectionBackColor = System.Drawing.Color.Blue
            .SelectionForeColor = System.Drawing.Color.White
            .MappingName = "veri_not"
            .PreferredColumnWidth = 125
            .PreferredRowHeight = 15
            .ReadOnly = True
        End With
        dgt1(0) = New DataGridTextBoxColumn
        With dgt1(0)
            .HeaderText = "Not_Tur"
            .MappingName = "Not_Tur"
            ' Width 0 hides the note key from the user while its value stays readable by index for
            ' Button3.
            .Width = 0
            .NullText = ""
            .ReadOnly = True
            .TextBox.ForeColor = Color.White
            .TextBox.BackColor = Color.DimGray
            .TextBox.Enabled = False
        End With
        ts1.GridColumnStyles.Add(dgt1(0))

        dgt1(1) = New DataGridTextBoxColumn
        With dgt1(1)
            .HeaderText = "Not_Id"
            .MappingName = "Not_Id"
            .Width = 0
            .NullText = ""
            .ReadOnly = True
            .TextBox.ForeColor = Color.White
            .TextBox.BackColor = Color.DimGray
            .TextBox.Enabled = False
        End With
        ts1.GridColumnStyles.Add(dgt1(1))

        dgt1(2) = New DataGridTextBoxColumn
        With dgt1(2)
            .HeaderText = "Islem_No"
            .MappingName = "Islem_No"
            .Width = 60
            .NullText = ""
            .ReadOnly = True
            .TextBox.BackColor = Color.White
            .TextBox.ForeColor = Color.DimGray
            .TextBox.Enabled = False
        End With
        ts1.GridColumnStyles.Add(dgt1(2))

        dgt1(3) = New DataGridTextBoxColumn
        With dgt1(3)
            .HeaderText = "Belge_No"
            .MappingName = "Belge_No"
            .Width = 60
            .NullText = ""
            .ReadOnly = False
            .TextBox.BackColor = Color.White
            .TextBox.ForeColor = Color.DimGray
            .TextBox.Enabled = True
        End With
        ts1.GridColumnStyles.Add(dgt1(3))

        dgt1(4) = New DataGridTextBoxColumn
        With dgt1(4)
            .HeaderText = "Tarih"
            .MappingName = "Tarih"
            .Width = 80
            .NullText = ""
            .ReadOnly = False
            .TextBox.BackColor = Color.White
            .TextBox.ForeColor = Color.DimGray
            .TextBox.Enabled = True
        End With
        ts1.GridColumnStyles.Add(dgt1(4))

        dgt1(5) = New DataGridTextBoxColumn
        With dgt1(5)
            .HeaderText = ""
            ' NOT_BUL's query returns no "Bos" column; this zero-width style keeps Belge_Tipi,
            ' Notlar and a_uyar at positions 6, 7 and 8.
            .MappingName = "Bos"
            .Width = 0
            .NullText = ""
            .ReadOnly = False
            .TextBox.BackColor = Color.White
            .TextBox.ForeColor = Color.DimGray
            .TextBox.Enabled = True
        End With
        ts1.GridColumnStyles.Add(dgt1(5))

        dgt1(6) = New DataGridTextBoxColumn
        With dgt1(6)
            .HeaderText = "Belge_Tipi"
            .MappingName = "Belge_Tipi"
            .Width = 100
            .NullText = ""
            .ReadOnly = False
            .TextBox.BackColor = Color.White
            .TextBox.ForeColor = Color.DimGray
            .TextBox.Enabled = True
        End With
        ts1.GridColumnStyles.Add(dgt1(6))

        dgt1(7) = New DataGridTextBoxColumn
        With dgt1(7)
            .HeaderText = "Notlar"
            .MappingName = "Notlar"
            .Width = 280
            .NullText = ""
            .ReadOnly = False
            .TextBox.BackColor = Color.White
            .TextBox.ForeColor = Color.DimGray
            .TextBox.Enabled = True
        End With
        ts1.GridColumnStyles.Add(dgt1(7))

        dgt1(8) = New DataGridTextBoxColumn
        With dgt1(8)
            .HeaderText = "Uyar"
            .MappingName = "a_uyar"
            .Width = 30
            .NullText = ""
            .ReadOnly = False
            .TextBox.BackColor = Color.White
            .TextBox.ForeColor = Color.DimGray
            .TextBox.Enabled = True
        End With
        ts1.GridColumnStyles.Add(dgt1(8))

        DG1.TableStyles.Add(ts1)
    End Sub
    ''' <summary>
    ''' Rebuilds and runs the note query for the current account and filter, replacing the grid's
    ''' data source on every call.
    ''' </summary>
    Sub NOT_BUL()

        Dim dt As New DataTable
        Dim d1 As String
        Dim WHT As String
        Dim SEN As String
        WHT = ComboBox1.Text
        ' Maps the combo text to an extra WHERE clause; for example "Uyarılacaklar" appends " AND
        ' (<tper>nots.a_uyar = 1)". Any other text, including an empty one, adds no filter.
        Select Case WHT
            Case "Tüm Eknotlar"
                SEN = ""
            Case "Uyarılacaklar"
                SEN = " AND (" & KUL.tper & "nots.a_uyar = 1)"
            Case "Uyarılmayacaklar"
                SEN = " AND (" & KUL.tper & "nots.a_uyar = 0)"
            Case Else
                SEN = ""
        End Select
        d1 = ""
        d1 = "SELECT " & KUL.tper & "stkhmas.a_kod AS Islem_No, " & KUL.tper & "stkhmas.a_bno AS Belge_No, " & KUL.tper & "stkhmas.a_tarih AS Tarih, "
        d1 = d1 & " " & KUL.tper & "maxid.a_adi AS Belge_Tipi, " & KUL.tper & "nots.a_not AS Notlar, " & KUL.tper & "nots.a_uyar, "
        d1 = d1 & " " & KUL.tper & "nots.a_tur AS Not_Tur, " & KUL.tper & "nots.a_id AS Not_Id"
        ' Both joins are inner: maxid supplies the type name by matching stkhmas.a_tur to
        ' maxid.a_id, and nots must match on both a_tur and a_id, so rows with no note are left
        ' out.
        d1 = d1 & " FROM " & KUL.tper & "stkhmas INNER JOIN"
        d1 = d1 & " " & KUL.tper & "maxid ON " & KUL.tper & "stkhmas.a_tur = " & KUL.tper & "maxid.a_id INNER JOIN"
        d1 = d1 & " " & KUL.tper & "nots ON " & KUL.tper & "stkhmas.a_tur = " & KUL.tper & "nots.a_tur AND " & KUL.tper & "stkhmas.a_id = " & KUL.tper & "nots.a_id"
        ' Val turns a missing or non-numeric Tag into 0, and the query then looks for a_cari_id =
        ' 0.
        d1 = d1 & " WHERE(" & KUL.tper & "stkhmas.a_cari_id = " & Val(C_ID.Tag) & ") " & SEN
        d1 = d1 & " ORDER BY " & KUL.tper & "stkhmas.a_tarih"
        dt = SQL_TABLO(d1, "veri_not", False, False, False)
        DG1.DataSource = dt
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Disposing the form closes it.
        MyBase.Dispose()
    End Sub

    Private Sub CARI_NOTLARI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("Tüm Eknotlar")
        ComboBox1.Items.Add("Uyarılacaklar")
        ComboBox1.Items.Add("Uyarılmayacaklar")
        ' Setting SelectedIndex raises ComboBox1_SelectedIndexChanged, so NOT_BUL runs once here,
        ' before dg1_init and the account lookups, and again at the end of Load.
        ComboBox1.SelectedIndex = 0

        dg1_init()
        ' Only the visible text is replaced with the account code; the Tag keeps the id that
        ' NOT_BUL filters on.
        C_ID.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", Val(C_ID.Tag))
        C_ADI.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", Val(C_ID.Tag))
        Lisan_Yukle("T-SET", Me)
        NOT_BUL()
    End Sub

    Private Sub DG1_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles DG1.Navigate

    End Sub
    ''' <summary>
    ''' Each read sits in its own Try, so an invalid row or a DBNull cell only skips that step. If
    ''' a_uyar is neither 1 nor 0, neither radio button is set and the previous choice stays.
    ''' </summary>
    Private Sub DG1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG1.CurrentCellChanged

        Try
            TextBox1.Text = DG1.Item(DG1.CurrentRowIndex, 7)
        Catch Exp As Exception
            TextBox1.Text = ""
        End Try
        Try
            If DG1.Item(DG1.CurrentRowIndex, 8) = 1 Then
                RadioButton1.Checked = True
            End If
        Catch Exp As Exception
        End Try
        Try
            If DG1.Item(DG1.CurrentRowIndex, 8) = 0 Then
                RadioButton2.Checked = True
            End If
        Catch Exp As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Reads the note's a_tur and a_id from hidden columns 0 and 1 of the current row and sets
    ''' a_uyar on the matching nots row. If the reads fail, sol and sag keep 0 and the update still
    ''' runs with those keys.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim d1 As String
        Dim sol As Long
        Dim sag As Long
        Dim uyar As Long
        uyar = 0
        d1 = ""
        Try
            sol = DG1.Item(DG1.CurrentRowIndex, 0)
            sag = DG1.Item(DG1.CurrentRowIndex, 1)
        Catch Exp As Exception
        End Try
        ' If neither button is checked, uyar stays 0.
        If RadioButton1.Checked = True Then uyar = 1
        If RadioButton2.Checked = True Then uyar = 0
        d1 = ""
        d1 = "Update " & KUL.tper & "nots "
        d1 = d1 & " SET a_uyar = " & uyar & ""
        d1 = d1 & " WHERE (a_tur = " & sol & ") AND (a_id = " & sag & ")"
        SQL_KOS(d1, False)
        ' Reloads so the grid shows the new flag; under an active filter the edited row can drop
        ' out of the list.
        NOT_BUL()

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        NOT_BUL()
    End Sub
End Class
