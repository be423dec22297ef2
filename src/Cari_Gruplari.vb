' Maintains a four-level tree of groups stored in the tables cari_g1 to cari_g4, each row holding
' an id (a_id), a name (a_adi) and a parent link (a_bid) that points at an a_id one level up. DGV1
' to DGV4 show one level each, and picking a row in a grid reloads every grid below it, filtered
' by the picked row's a_id through the Goster_n routines. For each level there is a button to add,
' rename and delete a row, taking the name from the matching TextBox. A delete is refused while
' the next level still has rows pointing at the target, or while cari_g0 refers to it in the
' level's a_g column. Load must define the grid columns before the first Goster calls, and the
' Goster routines must run top-down, because each one reads the current row of the grid above it.
Option Explicit On
Imports DevExpress.XtraEditors
Imports eyaz.eyazdll4

Public Class Cari_Gruplari
    ''' <summary>
    ''' Closes the form by disposing it; each add, rename and delete is written as soon as its
    ''' button is pressed, so nothing is pending at this point.
    ''' </summary>
    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        MyBase.Dispose()
    End Sub

    Private Sub Cari_Gruplari_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' One font object is shared by every column of all four grids.
        Dim FONTBOYU As New Font("Arial", 8, FontStyle.Regular)
        ' All four grids get the same three columns, whose field names match the aliases selected
        ' in the Goster queries, so the bound DataTable fills them. Only the name column differs,
        ' with width 200 and True in the eleventh argument.
        DGV1.X_Kolon_Ekle("T", 0, "Id", "a_id", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FONTBOYU)
        DGV1.X_Kolon_Ekle("T", 1, "Adi", "a_adi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FONTBOYU)
        DGV1.X_Kolon_Ekle("T", 2, "Baglantı", "a_bid", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FONTBOYU)

        DGV2.X_Kolon_Ekle("T", 0, "Id", "a_id", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FONTBOYU)
        DGV2.X_Kolon_Ekle("T", 1, "Adi", "a_adi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FONTBOYU)
        DGV2.X_Kolon_Ekle("T", 2, "Baglantı", "a_bid", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FONTBOYU)

        DGV3.X_Kolon_Ekle("T", 0, "Id", "a_id", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FONTBOYU)
        DGV3.X_Kolon_Ekle("T", 1, "Adi", "a_adi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FONTBOYU)
        DGV3.X_Kolon_Ekle("T", 2, "Baglantı", "a_bid", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FONTBOYU)

        DGV4.X_Kolon_Ekle("T", 0, "Id", "a_id", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FONTBOYU)
        DGV4.X_Kolon_Ekle("T", 1, "Adi", "a_adi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FONTBOYU)
        DGV4.X_Kolon_Ekle("T", 2, "Baglantı", "a_bid", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FONTBOYU)

        Lisan_Yukle("T-SET", Me)

        ' Must run in this order: Goster_2 filters on DGV1's current row, Goster_3 on DGV2's and
        ' Goster_4 on DGV3's, so each grid has to be bound before the one beneath it is queried.
        Goster_1()
        Goster_2()
        Goster_3()
        Goster_4()
    End Sub

    ''' <summary>
    ''' Loads every level-one row, sorted by name, into DGV1. Level one has no parent filter; rows
    ''' whose a_id is 0 are left out by the Where clause.
    ''' </summary>
    Sub Goster_1()
        Dim DT As New DataTable
        Dim Sorgu As String = ""
        Sorgu = ""
        Sorgu = "Select a_id, a_adi, a_bid "
        Sorgu = Sorgu & " From " & KUL.tfrm & "cari_g1 "
        Sorgu = Sorgu & " Where a_id <> 0"
        Sorgu = Sorgu & " Order By a_adi"
        DT = SQL_TABLO(Sorgu, "T", False, False, False)

        DGV1.DataSource = DT
    End Sub

    ''' <summary>
    ''' Loads the level-two rows whose a_bid equals the a_id of DGV1's current row. If reading that
    ''' row or running the query throws, the Catch block binds the result of a query filtered on
    ''' a_bid = -1 instead.
    ''' </summary>
    Sub Goster_2()
        Dim DT As New DataTable
        Dim SorguC As String = ""
        Try
            SorguC = ""
            SorguC = "Select a_id, a_adi, a_bid "
            SorguC = SorguC & " From " & KUL.tfrm & "cari_g2 "
            ' The parent id is spliced straight into the statement text as a number.
            SorguC = SorguC & " Where a_bid = " & NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id") & ""
            SorguC = SorguC & " Order By a_adi"
            DT = SQL_TABLO(SorguC, "T", False, False, False)
            DGV2.DataSource = DT
        Catch ex As Exception
            SorguC = ""
            SorguC = "Select a_id, a_adi, a_bid "
            SorguC = SorguC & " From " & KUL.tfrm & "cari_g2 "
            SorguC = SorguC & " Where a_bid = -1 "
            SorguC = SorguC & " Order By a_adi"
            DT = SQL_TABLO(SorguC, "T", False, False, False)
            DGV2.DataSource = DT
        End Try
    End Sub

    ''' <summary>
    ''' The same pattern as Goster_2, one level down: cari_g3 rows are filtered by DGV2's current
    ''' a_id, with the same -1 fallback.
    ''' </summary>
    Sub Goster_3()
        Dim DT As New DataTable
        Dim SorguC As String = ""
        Try
            SorguC = ""
            SorguC = "Select a_id, a_adi, a_bid "
            SorguC = SorguC & " From " & KUL.tfrm & "cari_g3 "
            SorguC = SorguC & " Where a_bid = " & NULN(DGV2, DGV2.CurrentCell.RowIndex, "a_id") & ""
            SorguC = SorguC & " Order By a_adi"
            DT = SQL_TABLO(SorguC, "T", False, False, False)
            DGV3.DataSource = DT
        Catch ex As Exception
            SorguC = ""
            SorguC = "Select a_id, a_adi, a_bid "
            SorguC = SorguC & " From " & KUL.tfrm & "cari_g3 "
            SorguC = SorguC & " Where a_bid = -1 "
            SorguC = SorguC & " Order By a_adi"
            DT = SQL_TABLO(SorguC, "T", False, False, False)
            DGV3.DataSource = DT
        End Try
    End Sub

    ''' <summary>
    ''' The same pattern for the last level: cari_g4 rows are filtered by DGV3's current a_id.
    ''' </summary>
    Sub Goster_4()
        Dim DT As New DataTable
        Dim SorguC As String = ""
        Try
            SorguC = ""
            SorguC = "Select a_id, a_adi, a_bid "
            SorguC = SorguC & " From " & KUL.tfrm & "cari_g4 "
            SorguC = SorguC & " Where a_bid = " & NULN(DGV3, DGV3.CurrentCell.RowIndex, "a_id") & ""
            SorguC = SorguC & " Order By a_adi"
            DT = SQL_TABLO(SorguC, "T", False, False, False)
            DGV4.DataSource = DT
        Catch ex As Exception
            SorguC = ""
            SorguC = "Select a_id, a_adi, a_bid "
            SorguC = SorguC & " From " & KUL.tfrm & "cari_g4 "
            SorguC = SorguC & " Where a_bid = -1 "
            SorguC = SorguC & " Order By a_adi"
            DT = SQL_TABLO(SorguC, "T", False, False, False)
            DGV4.DataSource = DT
        End Try
    End Sub

    ''' <summary>
    ''' Adds a level-one group named after TextBox1. The new id is the table's current maximum a_id
    ''' plus one.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then Exit Sub

        Dim DT As New DataTable
        Dim Sorgu As String = ""
        Dim Sayi As Long = 0

        Sorgu = ""
        Sorgu = "Select Max(a_id) As Eb "
        Sorgu = Sorgu & " From " & KUL.tfrm & "cari_g1 "
        DT = SQL_TABLO(Sorgu, "T", False, False, False)
        ' The "Eb" value in row 0 is passed through NULN before adding one. Example: if the
        ' largest a_id is 12, the new row gets 13.
        Sayi = NULN(DT, 0, "Eb") + 1

        ' The cleaned value is written back into the box, so the user sees exactly what is
        ' inserted and later renames start from it.
        TextBox1.Text = Trim(TIRNAK(TextBox1.Text))
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "cari_g1 (a_id, a_adi, a_bid)"
        Sorgu = Sorgu & " Values "
        Sorgu = Sorgu & " ("
        Sorgu = Sorgu & " " & Sayi & ","
        Sorgu = Sorgu & " N'" & TextBox1.Text & "',"
        ' A level-one row stores its own id as a_bid. For example, the new row 13 gets a_bid 13.
        Sorgu = Sorgu & " " & Sayi & ""
        Sorgu = Sorgu & " )"
        SQL_KOS(Sorgu, False)
        Goster_1()
    End Sub

    ''' <summary>
    ''' Adds a level-two group under DGV1's current row. It needs at least one level-one row,
    ''' because that row's a_id becomes the new a_bid.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        If TextBox2.Text = "" Then Exit Sub
        If DGV1.RowCount = 0 Then Exit Sub

        Dim DT As New DataTable
        Dim Sorgu As String = ""
        Dim Sayi As Long = 0

        Sorgu = ""
        Sorgu = "Select Max(a_id) As Eb "
        Sorgu = Sorgu & " From " & KUL.tfrm & "cari_g2 "
        DT = SQL_TABLO(Sorgu, "T", False, False, False)
        ' Ids are numbered per table, from cari_g2's own maximum, so the same number can appear on
        ' different levels.
        Sayi = NULN(DT, 0, "Eb") + 1

        TextBox2.Text = Trim(TIRNAK(TextBox2.Text))
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "cari_g2 (a_id, a_adi, a_bid)"
        Sorgu = Sorgu & " Values "
        Sorgu = Sorgu & " ("
        Sorgu = Sorgu & " " & Sayi & ","
        Sorgu = Sorgu & " N'" & TextBox2.Text & "',"
        ' The parent is read from DGV1's current row at insert time. If the user moved the
        ' selection after typing, the new row goes under whichever row is current now.
        Sorgu = Sorgu & " " & NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id") & ""
        Sorgu = Sorgu & " )"
        SQL_KOS(Sorgu, False)
        ' Only DGV2 is reloaded; the new row appears there because Goster_2 filters on the same
        ' DGV1 row used as the parent.
        Goster_2()
    End Sub

    ''' <summary>
    ''' The same steps as Button6 one level down: the new id comes from cari_g3's maximum and the
    ''' parent from DGV2's current row.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click

        If TextBox3.Text = "" Then Exit Sub
        If DGV2.RowCount = 0 Then Exit Sub

        Dim DT As New DataTable
        Dim Sorgu As String = ""
        Dim Sayi As Long = 0

        Sorgu = ""
        Sorgu = "Select Max(a_id) As Eb "
        Sorgu = Sorgu & " From " & KUL.tfrm & "cari_g3 "
        DT = SQL_TABLO(Sorgu, "T", False, False, False)
        Sayi = NULN(DT, 0, "Eb") + 1

        TextBox3.Text = Trim(TIRNAK(TextBox3.Text))
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "cari_g3 (a_id, a_adi, a_bid)"
        Sorgu = Sorgu & " Values "
        Sorgu = Sorgu & " ("
        Sorgu = Sorgu & " " & Sayi & ","
        Sorgu = Sorgu & " N'" & TextBox3.Text & "',"
        Sorgu = Sorgu & " " & NULN(DGV2, DGV2.CurrentCell.RowIndex, "a_id") & ""
        Sorgu = Sorgu & " )"
        SQL_KOS(Sorgu, False)
        Goster_3()
    End Sub

    ''' <summary>
    ''' The same steps for level four: the new id comes from cari_g4's maximum and the parent from
    ''' DGV3's current row.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click

        If TextBox4.Text = "" Then Exit Sub
        If DGV3.RowCount = 0 Then Exit Sub

        Dim DT As New DataTable
        Dim Sorgu As String = ""
        Dim Sayi As Long = 0

        Sorgu = ""
        Sorgu = "Select Max(a_id) As Eb "
        Sorgu = Sorgu & " From " & KUL.tfrm & "cari_g4 "
        DT = SQL_TABLO(Sorgu, "T", False, False, False)
        Sayi = NULN(DT, 0, "Eb") + 1

        TextBox4.Text = Trim(TIRNAK(TextBox4.Text))
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "cari_g4 (a_id, a_adi, a_bid)"
        Sorgu = Sorgu & " Values "
        Sorgu = Sorgu & " ("
        Sorgu = Sorgu & " " & Sayi & ","
        Sorgu = Sorgu & " N'" & TextBox4.Text & "',"
        Sorgu = Sorgu & " " & NULN(DGV3, DGV3.CurrentCell.RowIndex, "a_id") & ""
        Sorgu = Sorgu & " )"
        SQL_KOS(Sorgu, False)
        Goster_4()
    End Sub

    ''' <summary>
    ''' Deletes the selected level-one group after two checks, each of which shows a warning and
    ''' returns focus to TextBox1 when it fails.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If DGV1.RowCount = 0 Then Exit Sub
        Dim DT As New DataTable
        Dim Sorgu As String = ""

        Sorgu = ""
        Sorgu = "Select a_id, a_adi, a_bid "
        Sorgu = Sorgu & " From " & KUL.tfrm & "cari_g2 "
        ' This handler finds the selected row through X_Secili_Satir; the other levels use
        ' CurrentCell.RowIndex. All three queries here use the same lookup, so the checks and the
        ' delete agree on the id.
        Sorgu = Sorgu & " Where a_bid = " & NULN(DGV1, DGV1.X_Secili_Satir, "a_id")
        DT = SQL_TABLO(Sorgu, "T", False, False, False)
        ' First check: any cari_g2 row with this a_bid means the group still has children, so the
        ' delete stops.
        If DT.Rows.Count <> 0 Then
            MKUTU("Alt Kaydı Olan Bir Kayıt Silinemez.", "T", "Uyarı")
            TextBox1.Focus()
            Exit Sub
        End If

        Sorgu = ""
        Sorgu = "Select a_cid, a_sira "
        ' Second check: cari_g0 links to level-one groups through a_g1. Any matching row blocks
        ' the delete.
        Sorgu = Sorgu & " From " & KUL.tfrm & "cari_g0 "
        Sorgu = Sorgu & " Where a_g1 = " & NULN(DGV1, DGV1.X_Secili_Satir, "a_id") & ""
        DT = SQL_TABLO(Sorgu, "T", False, False, False)
        If DT.Rows.Count <> 0 Then
            MKUTU("Cari Hesaba Bağlı Bir Kayıt Silinemez.", "T", "Uyarı")
            TextBox1.Focus()
            Exit Sub
        End If

        Sorgu = ""
        Sorgu = "DELETE "
        Sorgu = Sorgu & " From " & KUL.tfrm & "cari_g1 "
        Sorgu = Sorgu & " Where a_id = " & NULN(DGV1, DGV1.X_Secili_Satir, "a_id") & ""
        SQL_KOS(Sorgu, False)
        ' Only DGV1 is reloaded; the lower grids are not requeried here.
        Goster_1()
        MKUTU("Kayıt Silindi", "T", "Bilgi")
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the current level-two group. Children are looked up in cari_g3 and references in
    ''' cari_g0.a_g2, and either one blocks the delete.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        If DGV2.RowCount = 0 Then Exit Sub
        Dim DT As New DataTable
        Dim Sorgu As String = ""

        Sorgu = ""
        Sorgu = "Select a_id, a_adi, a_bid "
        Sorgu = Sorgu & " From " & KUL.tfrm & "cari_g3 "
        Sorgu = Sorgu & " Where a_bid = " & NULN(DGV2, DGV2.CurrentCell.RowIndex, "a_id")
        DT = SQL_TABLO(Sorgu, "T", False, False, False)
        If DT.Rows.Count <> 0 Then
            MKUTU("Alt Kaydı Olan Bir Kayıt Silinemez.", "T", "Uyarı")
            TextBox2.Focus()
            Exit Sub
        End If

        Sorgu = ""
        Sorgu = "Select a_cid, a_sira "
        Sorgu = Sorgu & " From " & KUL.tfrm & "cari_g0 "
        Sorgu = Sorgu & " Where a_g2 = " & NULN(DGV2, DGV2.CurrentCell.RowIndex, "a_id") & ""
        DT = SQL_TABLO(Sorgu, "T", False, False, False)
        If DT.Rows.Count <> 0 Then
            MKUTU("Cari Hesaba Bağlı Bir Kayıt Silinemez.", "T", "Uyarı")
            TextBox2.Focus()
            Exit Sub
        End If

        Sorgu = ""
        Sorgu = "DELETE "
        Sorgu = Sorgu & " From " & KUL.tfrm & "cari_g2 "
        Sorgu = Sorgu & " Where a_id = " & NULN(DGV2, DGV2.CurrentCell.RowIndex, "a_id") & ""
        SQL_KOS(Sorgu, False)
        Goster_2()
        MKUTU("Kayıt Silindi", "T", "Bilgi")
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the current level-three group. Children are looked up in cari_g4 and references in
    ''' cari_g0.a_g3.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        If DGV3.RowCount = 0 Then Exit Sub
        Dim DT As New DataTable
        Dim Sorgu As String = ""

        Sorgu = ""
        Sorgu = "Select a_id, a_adi, a_bid "
        Sorgu = Sorgu & " From " & KUL.tfrm & "cari_g4 "
        Sorgu = Sorgu & " Where a_bid = " & NULN(DGV3, DGV3.CurrentCell.RowIndex, "a_id")
        DT = SQL_TABLO(Sorgu, "T", False, False, False)
        If DT.Rows.Count <> 0 Then
            MKUTU("Alt Kaydı Olan Bir Kayıt Silinemez.", "T", "Uyarı")
            TextBox3.Focus()
            Exit Sub
        End If

        Sorgu = ""
        Sorgu = "Select a_cid, a_sira "
        Sorgu = Sorgu & " From " & KUL.tfrm & "cari_g0 "
        Sorgu = Sorgu & " Where a_g3 = " & NULN(DGV3, DGV3.CurrentCell.RowIndex, "a_id") & ""
        DT = SQL_TABLO(Sorgu, "T", False, False, False)
        If DT.Rows.Count <> 0 Then
            MKUTU("Cari Hesaba Bağlı Bir Kayıt Silinemez.", "T", "Uyarı")
            TextBox3.Focus()
            Exit Sub
        End If

        Sorgu = ""
        Sorgu = "DELETE "
        Sorgu = Sorgu & " From " & KUL.tfrm & "cari_g3 "
        Sorgu = Sorgu & " Where a_id = " & NULN(DGV3, DGV3.CurrentCell.RowIndex, "a_id") & ""
        SQL_KOS(Sorgu, False)
        Goster_3()
        MKUTU("Kayıt Silindi", "T", "Bilgi")
        TextBox3.Focus()
    End Sub

    ''' <summary>
    ''' Level four is the last level, so only the cari_g0.a_g4 reference check runs before the
    ''' delete.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        If DGV4.RowCount = 0 Then Exit Sub
        Dim DT As New DataTable
        Dim Sorgu As String = ""

        Sorgu = ""
        Sorgu = "Select a_cid, a_sira "
        Sorgu = Sorgu & " From " & KUL.tfrm & "cari_g0 "
        Sorgu = Sorgu & " Where a_g4 = " & NULN(DGV4, DGV4.CurrentCell.RowIndex, "a_id") & ""
        DT = SQL_TABLO(Sorgu, "T", False, False, False)
        If DT.Rows.Count <> 0 Then
            MKUTU("Cari Hesaba Bağlı Bir Kayıt Silinemez.", "T", "Uyarı")
            TextBox4.Focus()
            Exit Sub
        End If

        Sorgu = ""
        Sorgu = "DELETE "
        Sorgu = Sorgu & " From " & KUL.tfrm & "cari_g4 "
        Sorgu = Sorgu & " Where a_id = " & NULN(DGV4, DGV4.CurrentCell.RowIndex, "a_id") & ""
        SQL_KOS(Sorgu, False)
        Goster_4()
        MKUTU("Kayıt Silindi", "T", "Bilgi")
        TextBox4.Focus()
    End Sub

    ''' <summary>
    ''' Renames the current level-one row to the text in TextBox1. Only a_adi changes, so a_id and
    ''' the children's a_bid links stay valid.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If DGV1.RowCount = 0 Then Exit Sub
        If TextBox1.Text = "" Then Exit Sub

        Dim DT As New DataTable
        Dim Sorgu As String = ""
        Dim Sayi As Long = 0

        TextBox1.Text = Trim(TIRNAK(TextBox1.Text))
        Sorgu = ""
        Sorgu = "UPDATE " & KUL.tfrm & "cari_g1 SET "
        Sorgu = Sorgu & " a_adi = N'" & TextBox1.Text & "'"
        ' The row to update is found by DGV1's current a_id, read when the button is pressed.
        Sorgu = Sorgu & " Where a_id = " & NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id") & ""
        SQL_KOS(Sorgu, False)
        Goster_1()

    End Sub

    ''' <summary>
    ''' Renames the current level-two row. The same rules apply as for Button3, using DGV2 and
    ''' TextBox2.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If DGV2.RowCount = 0 Then Exit Sub
        If TextBox2.Text = "" Then Exit Sub

        Dim DT As New DataTable
        Dim Sorgu As String = ""
        Dim Sayi As Long = 0

        TextBox2.Text = Trim(TIRNAK(TextBox2.Text))
        Sorgu = ""
        Sorgu = "UPDATE " & KUL.tfrm & "cari_g2 SET "
        Sorgu = Sorgu & " a_adi = N'" & TextBox2.Text & "'"
        Sorgu = Sorgu & " Where a_id = " & NULN(DGV2, DGV2.CurrentCell.RowIndex, "a_id") & ""
        SQL_KOS(Sorgu, False)
        Goster_2()

    End Sub

    ''' <summary>
    ''' Renames the current level-three row, using DGV3 and TextBox3.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If DGV3.RowCount = 0 Then Exit Sub
        If TextBox3.Text = "" Then Exit Sub

        Dim DT As New DataTable
        Dim Sorgu As String = ""
        Dim Sayi As Long = 0

        TextBox3.Text = Trim(TIRNAK(TextBox3.Text))
        Sorgu = ""
        Sorgu = "UPDATE " & KUL.tfrm & "cari_g3 SET "
        Sorgu = Sorgu & " a_adi = N'" & TextBox3.Text & "'"
        Sorgu = Sorgu & " Where a_id = " & NULN(DGV3, DGV3.CurrentCell.RowIndex, "a_id") & ""
        SQL_KOS(Sorgu, False)
        Goster_3()

    End Sub

    ''' <summary>
    ''' Renames the current level-four row, using DGV4 and TextBox4.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        If DGV4.RowCount = 0 Then Exit Sub
        If TextBox4.Text = "" Then Exit Sub

        Dim DT As New DataTable
        Dim Sorgu As String = ""
        Dim Sayi As Long = 0

        TextBox4.Text = Trim(TIRNAK(TextBox4.Text))
        Sorgu = ""
        Sorgu = "UPDATE " & KUL.tfrm & "cari_g4 SET "
        Sorgu = Sorgu & " a_adi = N'" & TextBox4.Text & "'"
        Sorgu = Sorgu & " Where a_id = " & NULN(DGV4, DGV4.CurrentCell.RowIndex, "a_id") & ""
        SQL_KOS(Sorgu, False)
        Goster_4()

    End Sub

    ''' <summary>
    ''' A click on a level-one row reloads all three lower levels in top-down order, then copies the
    ''' row's name into TextBox1 so it can be edited or used for a rename.
    ''' </summary>
    Private Sub DGV1_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles DGV1.XGrid_RowCellClick
        Goster_2()
        Goster_3()
        Goster_4()
        Try
            TextBox1.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_adi")
        Catch ex As Exception
            TextBox1.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Does the same work as the click handler, so moving the selection by keyboard or by a
    ''' rebinding also keeps the lower grids and TextBox1 in step.
    ''' </summary>
    Private Sub DGV1_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles DGV1.XGrid_FocusedRowChanged
        Goster_2()
        Goster_3()
        Goster_4()
        Try
            TextBox1.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_adi")
        Catch ex As Exception
            TextBox1.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' A level-two selection affects only levels three and four, so DGV1 and TextBox1 are left
    ''' alone.
    ''' </summary>
    Private Sub DGV2_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles DGV2.XGrid_FocusedRowChanged
        Goster_3()
        Goster_4()
        Try
            TextBox2.Text = NULA(DGV2, DGV2.CurrentCell.RowIndex, "a_adi")
        Catch ex As Exception
            TextBox2.Text = ""
        End Try
    End Sub

    Private Sub DGV2_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles DGV2.XGrid_RowCellClick
        Goster_3()
        Goster_4()
        Try
            TextBox2.Text = NULA(DGV2, DGV2.CurrentCell.RowIndex, "a_adi")
        Catch ex As Exception
            TextBox2.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' A level-three selection reloads only DGV4 and fills TextBox3.
    ''' </summary>
    Private Sub DGV3_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles DGV3.XGrid_FocusedRowChanged
        Goster_4()
        Try
            TextBox3.Text = NULA(DGV3, DGV3.CurrentCell.RowIndex, "a_adi")
        Catch ex As Exception
            TextBox3.Text = ""
        End Try
    End Sub

    Private Sub DGV3_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles DGV3.XGrid_RowCellClick
        Goster_4()
        Try
            TextBox3.Text = NULA(DGV3, DGV3.CurrentCell.RowIndex, "a_adi")
        Catch ex As Exception
            TextBox3.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' The bottom level has no children to reload, so only TextBox4 is updated, and it is cleared
    ''' if the row cannot be read.
    ''' </summary>
    Private Sub DGV4_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles DGV4.XGrid_FocusedRowChanged
        Try
            TextBox4.Text = NULA(DGV4, DGV4.CurrentCell.RowIndex, "a_adi")
        Catch ex As Exception
            TextBox4.Text = ""
        End Try
    End Sub

    Private Sub DGV4_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles DGV4.XGrid_RowCellClick
        Try
            TextBox4.Text = NULA(DGV4, DGV4.CurrentCell.RowIndex, "a_adi")
        Catch ex As Exception
            TextBox4.Text = ""
        End Try
    End Sub
End Class
