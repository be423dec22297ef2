' A form that lists the still-open lines of one document and lets the user enter a quantity to
' ship for each line. On load it reads the stok and sipdet lines that match RefSira, EvrakID and
' EvrakTur, computes each line's remaining quantity and binds them to the grid. It also shows the
' code and name of StokID in two labels. Editing a_sevk caps the entry at the remaining quantity,
' and the buttons hide the form with Tag set to "1" or "0".
Imports eyaz.eyazdll4

Public Class STOK_RBK_GC_Y

    ''' <summary>
    ''' Re-entry guard: true while the handler writes a_sevk itself, so the change event it raises
    ''' does nothing.
    ''' </summary>
    Public SW As Boolean = False
    ''' <summary>
    ''' EvrakID, EvrakTur, RefSira and StokID must be set before the form loads, because the load
    ''' queries are built from them.
    ''' </summary>
    Public EvrakID As Long
    Public EvrakTur As Integer
    Public RefSira As Long = 0
    Public StokID As Long = 0

    Private Sub STOK_RBK_GC_Y_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim SORGU As String
        Dim TABLO As New DataTable
        Dim TABLO2 As New DataTable
        Dim i As Integer
        Dim ff As New Font("Arial", 8, FontStyle.Regular)

        DGV1.X_Kolon_Ekle("T", 0, "Evrak Tur", "a_tur", 80, 10, "", "", 0, True, False, Color.Gainsboro, Color.Blue, DataGridViewColumnSortMode.NotSortable, ff)
        DGV1.X_Kolon_Ekle("T", 1, "Evrak ID", "a_id", 80, 10, "", "", 0, True, False, Color.Gainsboro, Color.Blue, DataGridViewColumnSortMode.NotSortable, ff)
        DGV1.X_Kolon_Ekle("T", 2, "Evrak Sıra", "a_sira", 80, 10, "", "", 0, True, False, Color.Gainsboro, Color.Blue, DataGridViewColumnSortMode.NotSortable, ff)

        DGV1.X_Kolon_Ekle("T", 3, "Stok ID", "a_stok_id", 200, 200, "", "", 0, True, False, Color.White, Color.Blue, DataGridViewColumnSortMode.NotSortable, ff)
        DGV1.X_Kolon_Ekle("T", 4, "Renk", "a_renkadi", 200, 200, "", "", 0, True, True, Color.White, Color.Blue, DataGridViewColumnSortMode.NotSortable, ff)
        DGV1.X_Kolon_Ekle("T", 5, "Kavala", "a_kavala", 200, 200, "", "", 0, True, True, Color.White, Color.Blue, DataGridViewColumnSortMode.NotSortable, ff)
        DGV1.X_Kolon_Ekle("T", 6, "Beden", "a_beden", 200, 200, "", "", 0, True, True, Color.White, Color.Blue, DataGridViewColumnSortMode.NotSortable, ff)
        DGV1.X_Kolon_Ekle("T", 7, "İşlem Miktarı", "a_kalan", 200, 200, "", "##,###.#0", 4, True, True, Color.White, Color.Blue, DataGridViewColumnSortMode.NotSortable, ff)
        DGV1.X_Kolon_Ekle("T", 8, "Sevkedilecek Miktarı", "a_sevk", 200, 200, "", "##,###.#0", 4, False, True, Color.White, Color.Blue, DataGridViewColumnSortMode.NotSortable, ff)
        DGV1.X_Tasarim_Yukle()

        SORGU = ""
        SORGU = "SELECT stok.a_beden, stok.a_kavala,  stok.a_renkadi,  sipdet.a_tur, sipdet.a_id, sipdet.a_sira, sipdet.a_stok_id , 0.0 as a_sevk,"
        SORGU += " sipdet.a_mik , sipdet.a_kapamik , 0.0 as a_kalan "
        SORGU = SORGU & " FROM " & KUL.tfrm & "stok AS stok INNER JOIN"
        SORGU = SORGU & " " + KUL.tper & "sipdet AS sipdet ON stok.a_id = sipdet.a_stok_id"
        SORGU = SORGU & " WHERE  (sipdet.a_refsira = " & RefSira & ")"
        SORGU = SORGU & " AND (sipdet.a_id = " & EvrakID & ")"
        SORGU = SORGU & " AND (sipdet.a_tur = " & EvrakTur & ")"
        ' Only lines that still have an open quantity are returned.
        SORGU += " AND (sipdet.a_mik - sipdet.a_kapamik > 0)"

        TABLO = SQL_TABLO(SORGU, "T", False, True, False)
        ' a_kalan comes back as 0.0 and is filled here as a_mik minus a_kapamik, e.g. 10 ordered
        ' and 4 closed gives 6.
        For i = 0 To TABLO.Rows.Count - 1
            TABLO.Rows(i).Item("a_kalan") = NULD(TABLO, i, "a_mik") - NULD(TABLO, i, "a_kapamik")
        Next
        DGV1.DataSource = TABLO

        SORGU = ""
        SORGU = "SELECT a_id,a_kod,a_adi"
        SORGU = SORGU & " FROM " & KUL.tfrm & "stok"
        SORGU = SORGU & " WHERE a_id=" & StokID
        TABLO2 = SQL_TABLO(SORGU, "t", False, False, False)
        Label1.Tag = NULN(TABLO2, 0, "a_id")
        Label1.Text = NULA(TABLO2, 0, "a_kod")
        Label2.Text = NULA(TABLO2, 0, "a_adi")

        ' "0" is the default result until Button7 sets "1".
        Me.Tag = "0"

    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click, B_CIKIS.Click
        ' Hiding instead of closing keeps the form's grid and Tag readable after it disappears.
        Me.Tag = "0"
        Me.Visible = False
    End Sub

    Private Sub DGV1_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles DGV1.XGrid_CellValueChanged
        Dim kalan As Double = 0
        Dim TALOPLAM As Double = 0
        Dim AKOLON As String = ""
        Dim ALICOLON As Integer = 0
        Dim ARWHND As Integer = 0

        ALICOLON = e.Column.ColumnHandle
        ARWHND = e.RowHandle
        ' A negative row handle is treated as the first row.
        If (ARWHND < 0) Then ARWHND = 0
        AKOLON = e.Column.Name
        ' Exits only after the column is read, so writes made under SW are ignored whichever
        ' column changed.
        If (SW) Then Exit Sub

        kalan = DGV1.X_NULD(ARWHND, "a_kalan")
        TALOPLAM = DGV1.X_NULD(ARWHND, "a_sevk")

        If (AKOLON = "a_sevk") Then
            If (EvrakTur = 34) Then
                If (TALOPLAM > 0) Then
                    ' Only positive entries above the remaining quantity are capped, e.g. 8 typed
                    ' against a_kalan 6 becomes 6. Zero, negative values and other document types
                    ' pass unchanged.
                    If (TALOPLAM > kalan) Then
                        ' SetRowCellValue raises this event again, so SW is set around it to stop
                        ' recursion.
                        SW = True
                        DGV1.GridView1.SetRowCellValue(ARWHND, "a_sevk", kalan)
                        SW = False
                    End If
                End If
            End If
            If (EvrakTur = 33) Then
                If (TALOPLAM > 0) Then
                    If (TALOPLAM > kalan) Then
                        SW = True
                        DGV1.GridView1.SetRowCellValue(ARWHND, "a_sevk", kalan)
                        SW = False
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' "1" marks a confirmed selection, as opposed to "0" from the exit buttons.
        Me.Tag = "1"
        Me.Visible = False

    End Sub
End Class
