' Lists the code and name rows of the masyer table for the key held in MER_KOD.Tag, then hides
' itself with Tag set to "1" after a choice or "0" after exit.
Imports eyaz.eyazdll4

Public Class Mas_Yer_Y

    Private Sub B_CIKIS_Click(sender As Object, e As EventArgs) Handles B_CIKIS.Click
        ' "0" marks leaving without a choice; the form is hidden rather than closed.
        Tag = "0"
        Visible = False
    End Sub

    Private Sub B_SEC_Click(sender As Object, e As EventArgs) Handles B_SEC.Click
        ' "1" marks that a row was chosen.
        Tag = "1"
        Visible = False
    End Sub

    Private Sub Mas_Yer_Y_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                                Handles MyBase.Load
        Dim SORGU As String = ""
        Dim TABLO As New DataTable

        Dim k As New Font("Arial", 8, FontStyle.Bold)
        XGrid1.X_Kolon_Ekle("T", 0, "@a_merid", "a_merid", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, k)
        XGrid1.X_Kolon_Ekle("T", 1, "@a_id", "a_id", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, k)

        XGrid1.X_Kolon_Ekle("T", 2, "Kodu", "a_kod", 100, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, k)
        XGrid1.X_Kolon_Ekle("T", 3, "Adı", "a_adi", 250, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, k)

        XGrid1.X_Tasarim_Yukle()

        SORGU = "SELECT a_merid, a_id, a_kod, a_adi"
        SORGU &= " FROM " & KUL.tfrm & "masyer"
        ' Val turns the Tag into a number, so "12abc" filters on 12 and an empty Tag on 0.
        SORGU &= " WHERE(a_merid = " & Val(MER_KOD.Tag) & ")"

        ' The selected field names match those given to the grid columns above.
        TABLO = SQL_TABLO(SORGU, "T", False, False, False)
        XGrid1.DataSource = TABLO
    End Sub
End Class
