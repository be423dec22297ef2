' Stand-in for the eyaz library's TGrid: a user control around an unbound DataGridView (DGV) whose
' columns the program adds by name, written from the program's callers.
Namespace eyaz

    Public Class TGrid
        Inherits UserControl

        Public Event xEYAZ_Aktif_Hucre_Degisti(ByVal sender As Object, ByVal e As EventArgs, ByVal Bir_Onceki_Hucre As DataGridViewCell)
        Public Event xEYAZ_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs)
        Public Event xEYAZ_ColumnWidthChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs)
        Public Event xEYAZ_ColumnDisplayIndexChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs)
        Public Event xEYAZ_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Public Event xEYAZ_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)

        Public WithEvents DGV As New DataGridView
        ''' <summary>The last table given to Yukle.</summary>
        Public Property Veri As DataTable
        ''' <summary>The whole grid is read-only.</summary>
        Public Property eyaz_SaltOkunurmu As Boolean
            Get
                Return DGV.ReadOnly
            End Get
            Set(ByVal value As Boolean)
                DGV.ReadOnly = value
            End Set
        End Property
        Public X_Ad As String = ""
        Public X_Form As Form
        Private Onceki As DataGridViewCell

        Public Sub New()
            DGV.Dock = DockStyle.Fill
            DGV.AllowUserToAddRows = False
            DGV.AllowUserToDeleteRows = False
            DGV.AllowUserToOrderColumns = True
            DGV.RowHeadersWidth = 20
            DGV.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            DGV.BackgroundColor = Color.White
            Controls.Add(DGV)
        End Sub

        ''' <summary>Sets the grid up for its form: user may add, delete, resize rows, order and resize columns.</summary>
        Public Sub eyaz_Yukle(ByVal Frm As Form, ByVal Satir_Ekle As Boolean, ByVal Satir_Sil As Boolean, ByVal Satir_Boyut As Boolean,
                              ByVal Kolon_Sira As Boolean, ByVal Kolon_Boyut As Boolean, ByVal Ad As String)
            X_Form = Frm
            X_Ad = Ad
            DGV.AllowUserToAddRows = Satir_Ekle
            DGV.AllowUserToDeleteRows = Satir_Sil
            DGV.AllowUserToResizeRows = Satir_Boyut
            DGV.AllowUserToOrderColumns = Kolon_Sira
            DGV.AllowUserToResizeColumns = Kolon_Boyut
        End Sub

        ''' <summary>Adds a text column at position Sira. Tur: T/T0 text, R number, F3 a field picked with F3.</summary>
        Public Function eyaz_Kolon_Ekle2(ByVal Tur As String, ByVal Sira As Integer, ByVal Baslik As String, ByVal Alan As String,
                                         ByVal Genislik As Integer, ByVal Uzunluk As Integer, ByVal Varsayilan As String, ByVal Format As String,
                                         ByVal Hiza As Integer, ByVal SaltOkunur As Boolean, ByVal Gorunur As Boolean, ByVal Siralanir As Boolean,
                                         ByVal Arka As Color, ByVal Yazi As Color) As DataGridViewColumn
            Dim k As New DataGridViewTextBoxColumn With {.MaxInputLength = Math.Max(Uzunluk, 1)}
            Return Kolon_Kur(k, Sira, Baslik, Alan, Genislik, Varsayilan, Format, Hiza, SaltOkunur, Gorunur, Siralanir, Arka, Yazi)
        End Function

        ''' <summary>Adds a drop-down column whose choices come from a table (a_id stored, Gosterilen shown).</summary>
        Public Function eyaz_Kolon_Ekle_VT(ByVal Gosterilen As String, ByVal Tablo As DataTable, ByVal Tur As String, ByVal Sira As Integer,
                                           ByVal Baslik As String, ByVal Alan As String, ByVal Genislik As Integer, ByVal Uzunluk As Integer,
                                           ByVal Varsayilan As String, ByVal Format As String, ByVal Hiza As Integer, ByVal SaltOkunur As Boolean,
                                           ByVal Gorunur As Boolean, ByVal Arka As Color, ByVal Yazi As Color) As DataGridViewColumn
            Dim k As New DataGridViewComboBoxColumn With {.DataSource = Tablo, .DisplayMember = Gosterilen, .FlatStyle = FlatStyle.Flat,
                .ValueMember = If(Tablo IsNot Nothing AndAlso Tablo.Columns.Contains("a_id"), "a_id", Gosterilen)}
            Return Kolon_Kur(k, Sira, Baslik, Alan, Genislik, Varsayilan, Format, Hiza, SaltOkunur, Gorunur, False, Arka, Yazi)
        End Function

        Private Function Kolon_Kur(ByVal k As DataGridViewColumn, ByVal Sira As Integer, ByVal Baslik As String, ByVal Alan As String,
                                   ByVal Genislik As Integer, ByVal Varsayilan As String, ByVal Format As String, ByVal Hiza As Integer,
                                   ByVal SaltOkunur As Boolean, ByVal Gorunur As Boolean, ByVal Siralanir As Boolean,
                                   ByVal Arka As Color, ByVal Yazi As Color) As DataGridViewColumn
            k.Name = Alan
            k.DataPropertyName = Alan
            k.HeaderText = Baslik
            k.Width = Math.Max(Genislik, 5)
            k.ReadOnly = SaltOkunur
            k.Visible = Gorunur
            k.SortMode = If(Siralanir, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
            k.DefaultCellStyle.BackColor = Arka
            k.DefaultCellStyle.ForeColor = Yazi
            If Format <> "" Then k.DefaultCellStyle.Format = Format
            If Hiza <> 0 Then k.DefaultCellStyle.Alignment = CType(Hiza, DataGridViewContentAlignment)
            If Varsayilan <> "" Then k.DefaultCellStyle.NullValue = Varsayilan
            If DGV.Columns.Contains(Alan) Then DGV.Columns.Remove(Alan)
            DGV.Columns.Insert(Math.Min(Math.Max(Sira, 0), DGV.Columns.Count), k)
            Return k
        End Function

        ''' <summary>Fills the rows from a table, column by column name.</summary>
        Public Sub Yukle(ByVal Tablo As DataTable)
            Veri = Tablo
            DGV.Rows.Clear()
            If Tablo Is Nothing Then Return
            For Each r As DataRow In Tablo.Rows
                Dim i As Integer = DGV.Rows.Add()
                For Each k As DataGridViewColumn In DGV.Columns
                    If Tablo.Columns.Contains(k.Name) Then DGV(k.Index, i).Value = r(k.Name)
                Next
            Next
        End Sub

        ''' <summary>The focus left a cell of the grid (Bir_Onceki_Hucre, which the handlers read) for another: raised only when
        ''' both are cells of the grid, not when the first cell takes the focus or the old cell's row is gone.</summary>
        Private Sub DGV_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DGV.CurrentCellChanged
            Dim o As DataGridViewCell = Onceki
            Onceki = DGV.CurrentCell
            If DGV.CurrentCell IsNot Nothing AndAlso o IsNot Nothing AndAlso o.DataGridView Is DGV AndAlso o.RowIndex >= 0 Then RaiseEvent xEYAZ_Aktif_Hucre_Degisti(Me, e, o)
        End Sub

        Private Sub DGV_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles DGV.Scroll
            RaiseEvent xEYAZ_Scroll(Me, e)
        End Sub

        Private Sub DGV_ColumnWidthChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs) Handles DGV.ColumnWidthChanged
            RaiseEvent xEYAZ_ColumnWidthChanged(Me, e)
        End Sub

        Private Sub DGV_ColumnDisplayIndexChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs) Handles DGV.ColumnDisplayIndexChanged
            RaiseEvent xEYAZ_ColumnDisplayIndexChanged(Me, e)
        End Sub

        Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DGV.KeyDown
            RaiseEvent xEYAZ_KeyDown(Me, e)
            OnKeyDown(e)
        End Sub

        Private Sub DGV_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGV.CellValueChanged
            RaiseEvent xEYAZ_CellValueChanged(Me, e)
        End Sub

        Private Sub DGV_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DGV.DataError
            e.ThrowException = False
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            DGV.Focus()
        End Sub
    End Class

End Namespace
