' Maintains a two-level list of stock dimensions and the features under each, kept in the
' stokboyut and stokboyutozellik tables, whose names carry the KUL.tfrm prefix. XGrid1 lists the
' dimensions. When its focused row or column moves, XGrid2 reloads with the features whose a_boyid
' equals the focused dimension's a_id, and the dimension name is copied into TextBox1. Focus
' changes in XGrid2 copy the feature name into TextBox2. Buttons 1, 4 and 2 add, rename and delete
' dimensions using TextBox1, and buttons 7, 5 and 6 do the same for features using TextBox2. Every
' write is followed by a fresh query that rebinds the grid it affected.
Imports eyaz.eyazdll4

Public Class Stokboyoz
    Private Sub Stokboyoz_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub Stokboyoz_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim msql As String = ""
        Dim dt As New DataTable
        Dim Fnt As New Font("Arial", 10, FontStyle.Bold)

        ' Columns are keyed by a_id, a_adi and a_boyid, the field names returned by the feature
        ' queries. Button5 and Button6 read a_id and a_boyid back from the focused XGrid2 row, so
        ' these keys must stay in step with those SELECT lists.
        XGrid2.X_Kolon_Ekle("T", 0, "Id", "a_id", 10, 10, "", "", 0, True, False, Color.Wheat, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fnt)
        XGrid2.X_Kolon_Ekle("T", 1, "Özellik Adı", "a_adi", 200, 200, "", "", 0, True, True, Color.Wheat, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fnt)
        XGrid2.X_Kolon_Ekle("T", 2, "bId", "a_boyid", 10, 10, "", "", 0, True, False, Color.Wheat, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fnt)
        XGrid2.X_Tasarim_Yukle()


        ' XGrid1 needs only a_id and a_adi, which match the dimension query below. Every dimension
        ' handler reads a_id from its focused row.
        XGrid1.X_Kolon_Ekle("T", 0, "Id", "a_id", 10, 10, "", "", 0, True, False, Color.Wheat, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fnt)
        XGrid1.X_Kolon_Ekle("T", 1, "Boyut Adı", "a_adi", 200, 200, "", "", 0, True, True, Color.Wheat, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fnt)
        XGrid1.X_Tasarim_Yukle()


        ' XGrid2 is not loaded here. It is filled only by the XGrid1 focus handlers and the
        ' feature buttons.
        msql = "Select a_id, a_adi " _
             + " From " + KUL.tfrm + "stokboyut"
        msql = msql + " Order By a_adi"
        dt = SQL_TABLO(msql, "T", False, False, False)
        XGrid1.DataSource = dt

        Lisan_Yukle("T-SET", Me)

    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Button3.Tag = "1"
        Me.Dispose()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim msql As String = ""
        Dim dt1 As New DataTable
        Dim i As Long = 0

        ' Single quotes are doubled so the name can sit inside the N'...' literal used by the
        ' lookup and the INSERT. The emptiness test uses the raw text, so a name made only of
        ' spaces passes it.
        Dim sAdi As String = TextBox1.Text.Replace("'", "''")
        If TextBox1.Text = "" Then
            SORU("Uyarı", "Boyut Adı boş olamaz.", "T")
            TextBox1.Focus()
            Exit Sub
        End If

        ' This is an exact-match lookup over all dimensions, and any hit stops the add, so each
        ' name this form writes is unique across the table.
        msql = "Select a_adi " _
             + " From " + KUL.tfrm + "stokboyut"
        msql = msql + " WHERE a_adi = N'" + sAdi + "'"
        dt1 = SQL_TABLO(msql, "T", False, False, False)
        If dt1.Rows.Count <> 0 Then
            SORU("Uyarı", "Boyut zaten kayıtlı", "T")
            TextBox1.Focus()
            Exit Sub
        End If


        ' The new id is one more than the current maximum. For example, with ids 3, 5 and 7
        ' stored, EB is 7 and the new row gets a_id 8.
        msql = "Select Max(a_id) As EB " _
             + " From " + KUL.tfrm + "stokboyut"
        dt1 = SQL_TABLO(msql, "T", False, False, False)
        i = NULN(dt1, 0, "EB") + 1

        msql = ""
        msql = "INSERT INTO " + KUL.tfrm + "stokboyut (a_id, a_adi) "
        msql = msql + " VALUES (" + CStr(i) + ", N'" + sAdi + "')"

        SQL_KOS(msql, False)

        ' Requerying, rather than appending a row, places the new dimension at its position in
        ' a_adi order.
        msql = "Select a_id, a_adi " _
             + " From " + KUL.tfrm + "stokboyut"
        msql = msql + " Order By a_adi"
        dt1 = SQL_TABLO(msql, "T", False, False, False)
        XGrid1.DataSource = dt1

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim iid As Long = 0
        Dim msql As String = ""
        Dim dt1 As New DataTable

        Try
            ' A missing selection or an unreadable value ends the handler without a message, as
            ' does an id of 0 below.
            iid = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            Exit Sub
        End Try

        If iid = 0 Then Exit Sub

        ' Only an answer equal to XL_Hayir cancels. Any other result from SORU goes on to the
        ' delete.
        If SORU("Uyarı", Sozlukde_Bul(" Boyut ve ona bağlı özellikler silinecektir. Onaylıyormusunuz ?", L_LISAN), "HE") = XL_Hayir Then
            TextBox1.Focus()
            Exit Sub
        End If

        ' The dimension row is deleted first and its features, matched by a_boyid, second. Both
        ' statements run one after the other through SQL_KOS, with no check between them.
        msql = "DELETE FROM " + KUL.tfrm + "stokboyut"
        msql = msql + " where a_id = " + CStr(iid) + ""
        SQL_KOS(msql, False)

        msql = "DELETE FROM " + KUL.tfrm + "stokboyutozellik"
        msql = msql + " where a_boyid = " + CStr(iid) + ""
        SQL_KOS(msql, False)

        msql = "Select a_id, a_adi " _
             + " From " + KUL.tfrm + "stokboyut"
        msql = msql + " Order By a_adi"
        dt1 = SQL_TABLO(msql, "T", False, False, False)
        XGrid1.DataSource = dt1


        TextBox1.Focus()


    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        Dim msql As String = ""
        Dim dt1 As New DataTable
        Dim i As Long = 0

        Try
            i = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            Exit Sub
        End Try

        If i = 0 Then Exit Sub

        ' The new name comes from TextBox1, which the XGrid1 focus handlers fill with the selected
        ' name. The user edits that text before pressing Button4.
        Dim sAdi As String = TextBox1.Text.Replace("'", "''")
        If TextBox1.Text = "" Then
            SORU("Uyarı", "Güncellenecek Boyut Adı boş olamaz.", "T")
            TextBox1.Focus()
            Exit Sub
        End If

        ' The duplicate check also matches the row being renamed. Saving an unchanged name is
        ' therefore reported as already registered, and nothing is written.
        msql = "Select a_adi " _
             + " From " + KUL.tfrm + "stokboyut"
        msql = msql + " WHERE a_adi = N'" + sAdi + "'"
        dt1 = SQL_TABLO(msql, "T", False, False, False)
        If dt1.Rows.Count <> 0 Then
            SORU("Uyarı", "Değiştirilecek Boyut zaten kayıtlı", "T")
            TextBox1.Focus()
            Exit Sub
        End If

        msql = ""
        msql = "Update " + KUL.tfrm + "stokboyut"
        msql = msql + " SET a_adi = N'" + sAdi + "'"
        msql = msql + " WHERE (a_id = " + CStr(i) + ")"

        SQL_KOS(msql, False)

        msql = "Select a_id, a_adi " _
             + " From " + KUL.tfrm + "stokboyut"
        msql = msql + " Order By a_adi"
        dt1 = SQL_TABLO(msql, "T", False, False, False)
        XGrid1.DataSource = dt1

    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click

        Dim msql As String = ""
        Dim dt1 As New DataTable
        Dim i As Long = 0
        Dim k As Long = 0

        Try
            ' k is the focused dimension's id and becomes the new feature's a_boyid. With no
            ' dimension focused the handler returns, so this form never inserts a feature with
            ' a_boyid 0.
            k = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            TextBox1.Focus()
            Exit Sub
        End Try

        If k = 0 Then Exit Sub

        Dim sAdi As String = TextBox2.Text.Replace("'", "''")
        If TextBox2.Text = "" Then
            SORU("Uyarı", "Özellik Adı boş olamaz.", "T")
            TextBox2.Focus()
            Exit Sub
        End If

        ' Unlike the dimension check, uniqueness here is scoped to one dimension, so the same
        ' feature name may exist under different a_boyid values.
        msql = "Select a_adi " _
             + " From " + KUL.tfrm + "stokboyutozellik"
        msql = msql + " WHERE a_boyid = " + CStr(k) + " and a_adi = N'" + sAdi + "'"
        dt1 = SQL_TABLO(msql, "T", False, False, False)
        If dt1.Rows.Count <> 0 Then
            SORU("Uyarı", "Boyut Özelliği zaten kayıtlı", "T")
            TextBox2.Focus()
            Exit Sub
        End If


        ' Feature ids come from the maximum over the whole stokboyutozellik table, not per
        ' dimension, so a_id alone identifies a feature. Button6 and Button5 rely on this when
        ' they filter their DELETE and UPDATE only by a_id.
        msql = "Select Max(a_id) As EB " _
             + " From " + KUL.tfrm + "stokboyutozellik"
        dt1 = SQL_TABLO(msql, "T", False, False, False)
        i = NULN(dt1, 0, "EB") + 1

        msql = ""
        msql = "INSERT INTO " + KUL.tfrm + "stokboyutozellik (a_id, a_adi, a_boyid) "
        msql = msql + " VALUES (" + CStr(i) + ", N'" + sAdi + "', " + CStr(k) + ")"

        SQL_KOS(msql, False)


        ' Only the features of dimension k are reloaded, which matches the filter the XGrid1 focus
        ' handlers use.
        msql = "Select a_id, a_adi, a_boyid " _
             + " From " + KUL.tfrm + "stokboyutozellik"
        msql = msql + " Where a_boyid = " + CStr(k) + ""
        msql = msql + " Order By a_adi"
        dt1 = SQL_TABLO(msql, "T", False, False, False)
        XGrid2.DataSource = dt1

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

        Dim i As Long = 0
        Dim k As Long = 0
        Dim msql As String = ""
        Dim dt1 As New DataTable

        Try
            ' Both ids come from the focused XGrid2 row. a_id picks the feature to delete, and
            ' a_boyid is needed to reload the same dimension's list afterwards.
            i = XGrid2.X_NULN(XGrid2.X_Secili_Satir, "a_id")
            k = XGrid2.X_NULN(XGrid2.X_Secili_Satir, "a_boyid")
        Catch ex As Exception
            Exit Sub
        End Try

        ' Either id being 0 means no usable feature row is focused, so nothing is asked or
        ' deleted.
        If i = 0 Then Exit Sub
        If k = 0 Then Exit Sub

        If SORU("Uyarı", Sozlukde_Bul(" Özellik silinecektir. Onaylıyormusunuz ?", L_LISAN), "HE") = XL_Hayir Then
            TextBox2.Focus()
            Exit Sub
        End If


        msql = "DELETE FROM " + KUL.tfrm + "stokboyutozellik"
        msql = msql + " where a_id = " + CStr(i) + ""
        SQL_KOS(msql, False)


        msql = "Select a_id, a_adi, a_boyid " _
             + " From " + KUL.tfrm + "stokboyutozellik"
        msql = msql + " Where a_boyid = " + CStr(k) + ""
        msql = msql + " Order By a_adi"
        dt1 = SQL_TABLO(msql, "T", False, False, False)
        XGrid2.DataSource = dt1


        TextBox2.Focus()

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        Dim i As Long = 0
        Dim k As Long = 0
        Dim msql As String = ""
        Dim dt1 As New DataTable

        Try
            i = XGrid2.X_NULN(XGrid2.X_Secili_Satir, "a_id")
            k = XGrid2.X_NULN(XGrid2.X_Secili_Satir, "a_boyid")
        Catch ex As Exception
            Exit Sub
        End Try

        If i = 0 Then Exit Sub
        If k = 0 Then Exit Sub

        ' The text is taken from TextBox2, which the XGrid2 focus handlers fill with the focused
        ' feature's name.
        Dim sAdi As String = TextBox2.Text.Replace("'", "''")
        If TextBox2.Text = "" Then
            SORU("Uyarı", "Güncellenecek Özellik boş olamaz.", "T")
            TextBox2.Focus()
            Exit Sub
        End If

        msql = "Select a_adi " _
             + " From " + KUL.tfrm + "stokboyutozellik"
        ' This follows the same per-dimension duplicate rule as Button7. An unchanged name is
        ' rejected because the row itself matches.
        msql = msql + " WHERE a_boyid = " + CStr(k) + " and a_adi = N'" + sAdi + "'"
        dt1 = SQL_TABLO(msql, "T", False, False, False)
        If dt1.Rows.Count <> 0 Then
            SORU("Uyarı", "Değiştirilecek Boyut Özelliği zaten kayıtlı", "T")
            TextBox2.Focus()
            Exit Sub
        End If


        msql = ""
        msql = "Update " + KUL.tfrm + "stokboyutozellik"
        msql = msql + " SET a_adi = N'" + sAdi + "'"
        msql = msql + " WHERE (a_id = " + CStr(i) + ")"

        SQL_KOS(msql, False)

        msql = "Select a_id, a_adi, a_boyid " _
             + " From " + KUL.tfrm + "stokboyutozellik"
        msql = msql + " Where a_boyid = " + CStr(k) + ""
        msql = msql + " Order By a_adi"
        dt1 = SQL_TABLO(msql, "T", False, False, False)
        XGrid2.DataSource = dt1

    End Sub

    Private Sub XGrid1_XGrid_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid1.XGrid_FocusedColumnChanged
        Dim iid As Long = 0
        Dim msql As String = ""
        Dim dt1 As New DataTable

        Try
            ' Any failure reading the id leaves iid at 0. The query then asks for features with
            ' a_boyid 0, which this form never inserts.
            iid = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            iid = 0
        End Try


        msql = "Select a_id, a_adi, a_boyid " _
             + " From " + KUL.tfrm + "stokboyutozellik"
        msql = msql + " Where a_boyid = " + CStr(iid) + ""
        msql = msql + " Order By a_adi"
        dt1 = SQL_TABLO(msql, "T", False, False, False)
        XGrid2.DataSource = dt1

        ' Filling TextBox1 here gives Button4 its starting text for a rename.
        TextBox1.Text = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_adi")

    End Sub

    ''' <summary>
    ''' This repeats the reload in the column handler above, so a change to the feature query
    ''' belongs in both places.
    ''' </summary>
    Private Sub XGrid1_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid1.XGrid_FocusedRowChanged
        Dim iid As Long = 0
        Dim msql As String = ""
        Dim dt1 As New DataTable

        Try
            iid = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            iid = 0
        End Try

        msql = "Select a_id, a_adi, a_boyid " _
             + " From " + KUL.tfrm + "stokboyutozellik"
        msql = msql + " Where a_boyid = " + CStr(iid) + ""
        msql = msql + " Order By a_adi"
        dt1 = SQL_TABLO(msql, "T", False, False, False)
        XGrid2.DataSource = dt1

        TextBox1.Text = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_adi")

    End Sub

    Private Sub XGrid2_XGrid_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid2.XGrid_FocusedColumnChanged
        ' Copying the focused feature name into TextBox2 is what lets Button5 rename it after the
        ' user edits the text.
        TextBox2.Text = XGrid2.X_NULA(XGrid2.X_Secili_Satir, "a_adi")
    End Sub

    Private Sub XGrid2_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid2.XGrid_FocusedRowChanged
        TextBox2.Text = XGrid2.X_NULA(XGrid2.X_Secili_Satir, "a_adi")
    End Sub

    Private Sub XGrid1_Load(sender As Object, e As EventArgs) Handles XGrid1.Load

    End Sub
End Class
