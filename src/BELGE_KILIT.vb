' Shows which documents are currently locked, reading lock rows from the kilit table and joining
' each one to its document type in maxid and its user in tbl_user. On load, the form sets up the
' grid columns, fills the type combo, applies the language, and then runs the query. The combo
' filters the list by document type, where value 0 means every type. The release button deletes
' the selected locks that belong to the current user (KUL.KOD) and then re-runs the query. The
' row-style handler highlights those same rows in yellow.
Imports eyaz.eyazdll4

Public Class BELGE_KILIT
    Public Sub combo1_doldur()
        Dim SQL As String
        Dim TB As DataTable = New DataTable
        Dim i As Int32 = 0
        Dim STB As DataTable = New DataTable

        ' Table names are built by putting the KUL.tper or KUL.tfrm prefix in front of the base
        ' name.
        SQL = "Select a_gc, a_id, a_kod, a_adi"
        SQL += " From " & KUL.tper & "maxid"
        SQL += " Order By a_id"
        TB = SQL_TABLO(SQL, "T", False, False, False)

        STB.Columns.Add("a_id", GetType(String))
        STB.Columns.Add("a_adi", GetType(String))

        ' Row 0 is a synthetic "all documents" entry with id "0", which Button0_Click treats as no
        ' filter. The real types follow in a_id order.
        Dim Trw As DataRow = STB.NewRow

        Trw("a_adi") = Sozlukde_Bul("Tüm Belgeler", L_LISAN)
        Trw("a_id") = "0"
        STB.Rows.Add(Trw)

        For i = 0 To TB.Rows.Count - 1
            Trw = STB.NewRow
            Trw("a_adi") = NULA(TB, i, "a_adi")
            Trw("a_id") = NULA(TB, i, "a_id")
            STB.Rows.Add(Trw)
        Next

        ComboBox1.DisplayMember = "a_adi"
        ComboBox1.ValueMember = "a_id"
        ComboBox1.DataSource = STB

        ' Selecting index 0 makes the unfiltered list the default.
        ComboBox1.SelectedIndex = 0
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The Tag is set to "1" before disposing, so any code that reads the Tag afterwards sees
        ' "1".
        Button2.Tag = "1"
        Dispose()
    End Sub
    Private Sub Button0_Click(sender As Object, e As EventArgs) Handles Button0.Click
        Dim Sql As String
        Me.Text = "Kullanımda olan (kilitlenmiş) belgeler " & ComboBox1.Text


        Dim DT As DataTable = New DataTable
        Dim i As Integer = 0

        Sql = ""
        Sql += " SELECT "
        Sql += " " & KUL.tfrm & "kilit.a_form AS e_form, "
        Sql += " " & KUL.tfrm & "kilit.a_tur AS e_tur, "
        Sql += " " & KUL.tper & "maxid.a_adi AS e_adi, "
        Sql += " " & KUL.tfrm & "kilit.a_id AS e_kod,"
        Sql += " " & KUL.tfrm & "kilit.a_sira AS e_sira, "
        Sql += " tbl_user.a_kod AS e_ukod, "
        Sql += " tbl_user.a_adi AS e_uadi, "
        Sql += " " & KUL.tfrm & "kilit.a_tarih AS e_tar,"
        Sql += " " & KUL.tfrm & "kilit.a_saat AS e_saat, "
        Sql += " tbl_user.a_id AS e_uid"

        ' The LEFT join keeps locks whose type has no maxid row, leaving e_adi null. The INNER
        ' join drops locks whose a_user is missing from tbl_user.
        Sql += " FROM " & KUL.tfrm & "kilit LEFT OUTER JOIN " & KUL.tper & "maxid ON " & KUL.tfrm & "kilit.a_tur = " & KUL.tper & "maxid.a_id"
        Sql += " INNER JOIN tbl_user ON " & KUL.tfrm & "kilit.a_user = tbl_user.a_id"

        ' The filter is applied only for a nonzero value. For example, "0" lists every lock, while
        ' "5" adds WHERE a_tur = 5.
        If Val(Trim(ComboBox1.SelectedValue.ToString)) <> 0 Then
            Sql += " WHERE (" & KUL.tfrm & "kilit.a_tur = " & Val(Trim(ComboBox1.SelectedValue.ToString)) & ")"
        End If

        ' Results are sorted newest first, by date and then by time.
        Sql += " ORDER BY " & KUL.tfrm & "kilit.a_tarih DESC, " & KUL.tfrm & "kilit.a_saat DESC"

        ' The two FARE calls bracket the query and the grid rebind.
        FARE(Me, 1)
        DT = SQL_TABLO(Sql, "tablo")
        DGV1.DataSource = DT
        FARE(Me)
    End Sub
    Private Sub BELGE_KILIT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = New Point(0, 0)
        Dim EFont As Font = New Font("Arial", 8, FontStyle.Bold)

        DGV1.X_Kolon_Ekle("T", 0, "Form", "e_form", 80, 30, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, EFont)
        DGV1.X_Kolon_Ekle("T", 1, "Tür Kodu", "e_tur", 50, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, EFont)
        DGV1.X_Kolon_Ekle("T", 2, "Evrak Adı", "e_adi", 150, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, EFont)
        DGV1.X_Kolon_Ekle("T", 3, "Evrak Nosu", "e_kod", 80, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, EFont)
        DGV1.X_Kolon_Ekle("T", 4, "Satır Nosu", "a_tarih", 100, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, EFont)
        DGV1.X_Kolon_Ekle("T", 5, "Ch.Kodu", "e_sira", 50, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, EFont)
        DGV1.X_Kolon_Ekle("T", 6, "Kullanıcı Kodu", "e_ukod", 50, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, EFont)
        DGV1.X_Kolon_Ekle("T", 7, "Kullanıcı Adı", "e_uadi", 120, 100, "0", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, EFont)
        DGV1.X_Kolon_Ekle("T", 8, "Tarih", "e_tar", 80, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, EFont)
        DGV1.X_Kolon_Ekle("T", 9, "Saat", "e_saat", 70, 10, "", "HH:mm:ss", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, EFont)
        DGV1.X_Kolon_Ekle("T", 10, "User_Id", "e_uid", 5, 10, "0", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, EFont)
        DGV1.X_Tasarim_Yukle()

        ' The combo must be filled before Button0_Click runs, because that method calls
        ' ComboBox1.SelectedValue.ToString.
        combo1_doldur()
        Lisan_Yukle("T-SET", Me)

        Button0_Click(sender, e)
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If SORU("Uyarı", "Size ait seçilen belgeleri serbest bırakmak istiyormusunuz.", "HE") = XL_Hayir Then
            DGV1.Focus()
            Exit Sub
        End If

        Dim i As Integer
        Dim Sql As String

        Try
            For i = 0 To DGV1.Rows.Count - 1
                If DGV1.Rows(i).Selected = True Then
                    ' Only the current user's own selected locks are deleted. Selected rows owned
                    ' by others are skipped without any message.
                    If NULN(DGV1, i, "e_uid") = Val(KUL.KOD) Then
                        Sql = ""
                        Sql = "DELETE FROM " & KUL.tfrm & "kilit"
                        Sql += " WHERE "
                        ' Single quotes in the form name are doubled, so O'X becomes O''X. A lock
                        ' is identified by the four columns form, type, id and row.
                        Sql += " (a_form = N'" & Replace(NULA(DGV1, i, "e_form"), "'", "''") & "') AND "
                        Sql += " (a_tur = " & NULN(DGV1, i, "e_tur") & ") AND "
                        Sql += " (a_id = " & NULN(DGV1, i, "e_kod") & ") AND "
                        Sql += " (a_sira = " & NULN(DGV1, i, "e_sira") & ")"
                        SQL_KOS(Sql)
                    End If
                End If
            Next

            ' The grid is refreshed only after every deletion succeeds. Any failure jumps to the
            ' message and skips the refresh.
            Button0_Click(sender, e)
        Catch ex As Exception
            SORU("Uyarı", ex.Message, "T")
        End Try
    End Sub
    Private Sub DGV1_XGrid_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles DGV1.XGrid_RowCellStyle
        Dim i As Integer = 0

        For i = 0 To DGV1.Rows.Count - 1
            ' The loop changes the style only at the one index equal to e.RowHandle. It paints
            ' that row if its user id matches KUL.KOD.
            If i = e.RowHandle AndAlso NULN(DGV1, i, "e_uid") = Val(KUL.KOD) Then
                e.Appearance.BackColor = Color.Yellow
                e.Appearance.ForeColor = Color.Black
            End If
        Next
    End Sub
End Class
