' Manages one of four accounting-voucher group lists, with the table chosen by GelenForm, which
' the form uses as both the table name and the key for its title. Yukle loads the list into DGV1,
' Button1 adds a name and reloads, and Button2 deletes the selected row and reloads, but only if
' no muhmas record uses it. Tag starts at "0" and becomes "1" only when a row is chosen with
' Button4 or a double-click; Button3 just hides the form.
Imports eyaz.eyazdll4
Imports eyaz

Public Class MUH_FIS_GRP

    Public GelenForm As String

    Private Sub MUH_FIS_GRP_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim Baslik_Font = New Font("Arial", 8, FontStyle.Bold)
 
        ' A width of 0 hides the ID column, but its a_id value can still be read for delete.
        DGV1.X_Kolon_Ekle("T", 0, "ID", "a_id", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Baslik_Font)
        DGV1.X_Kolon_Ekle("T", 1, "Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Baslik_Font)

        DGV1.X_Tasarim_Yukle()

        ' Any GelenForm outside the four known tables hides the form, though loading still runs.
        Select Case GelenForm
            Case KUL.tfrm & "muhfisgrup01" : Me.Text = "Muhasebe Fiş Grup1 Tanımları"
            Case KUL.tfrm & "muhfisgrup02" : Me.Text = "Muhasebe Fiş Grup2 Tanımları"
            Case KUL.tfrm & "muhfisgrup03" : Me.Text = "Muhasebe Fiş Grup3 Tanımları"
            Case KUL.tfrm & "muhfisgrup04" : Me.Text = "Muhasebe Fiş Grup4 Tanımları"
            Case Else : Me.Visible = False
        End Select

        Me.Tag = "0"
        Yukle()

        Lisan_Yukle("T-SET", Me) : Exit Sub

    End Sub
    Private Sub Yukle()
        Dim sSQL As String
        Dim DTS = New DataTable
        sSQL = ""
        sSQL = "SELECT a_id,a_adi"
        sSQL = sSQL & " FROM " & GelenForm

        DTS = SQL_TABLO(sSQL)
        DGV1.DataSource = DTS : Exit Sub

    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Visible = False : Exit Sub
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.Tag = "1"
        Me.Visible = False : Exit Sub
    End Sub
    Private Sub DGV1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles DGV1.XGrid_DoubleClick
        Me.Tag = "1"
        Me.Visible = False : Exit Sub
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        If Trim(TextBox1.Text) = "" Then Exit Sub
        Dim LBI_adi As String
        ' Skips the insert when the typed name already exists exactly.
        LBI_adi = VT_BILGI(GelenForm, "a_adi", "a_adi", TextBox1.Text)
        If LBI_adi <> "" Then Exit Sub

        Dim LBI_ID As Double
        Dim sSQL As String

        ' New ID is the current maximum plus one: with a maximum of 7, the new row gets 8.
        LBI_ID = VT_BILGI_MAX(GelenForm, "a_id", "EB") + 1
        sSQL = ""

        sSQL = "INSERT INTO " & GelenForm & "(a_id , a_adi)"
        sSQL = sSQL & " VALUES ("
        sSQL = sSQL & " " & LBI_ID & ","
        ' Doubling single quotes keeps names like O'Neil inside the literal, and the N prefix
        ' keeps Turkish characters.
        sSQL = sSQL & "  N'" & Replace(TextBox1.Text, "'", "''") & "'  )"
        SQL_KOS(sSQL) : Yukle() : Exit Sub

    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If Not Kayit_Silebilirmi(Me) Then TextBox1.Focus() : Exit Sub
        Dim LBI_ID As Integer
        Dim DT_GEC = New DataTable
        LBI_ID = DGV1.X_NULA(DGV1.Sec_Sat, "a_id")
        Dim sSQL As String
        sSQL = ""
        sSQL = "SELECT a_tur,a_id"
        sSQL = sSQL & " FROM " & KUL.tper & "muhmas"
        sSQL = sSQL & " WHERE "
        ' Each group table is checked against its own muhmas column, so muhfisgrup02 checks
        ' a_grup2.
        Select Case GelenForm
            Case KUL.tfrm & "muhfisgrup01" : sSQL = sSQL & " a_grup1 =" & LBI_ID
            Case KUL.tfrm & "muhfisgrup02" : sSQL = sSQL & " a_grup2 =" & LBI_ID
            Case KUL.tfrm & "muhfisgrup03" : sSQL = sSQL & " a_grup3 =" & LBI_ID
            Case KUL.tfrm & "muhfisgrup04" : sSQL = sSQL & " a_grup4 =" & LBI_ID
            Case Else : Exit Sub
        End Select
        DT_GEC = SQL_TABLO(sSQL)

        ' A single referencing voucher row is enough to block the delete.
        If DT_GEC.Rows.Count <> 0 Then
            MKUTU("Muhasebe Fişlerinde Kullanılan Grup Kaydı Silinemez") : Exit Sub
        End If

        sSQL = ""
        sSQL = "Delete From " & GelenForm
        sSQL = sSQL & " Where  a_id = " & LBI_ID

        SQL_KOS(sSQL) : Yukle()
        Exit Sub
    End Sub
End Class
