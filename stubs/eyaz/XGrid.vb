' Stand-in for the eyaz library's XGrid: a user control holding a grid control (GridControl1) and its
' grid view (GridView1) from the DevExpress stand-in, with the column setup (X_Kolon_Ekle), the saved
' layout (X_Tasarim_*), DataGridView-like access (CurrentCell, Rows, Item) and the XGrid_ events that the
' program's forms handle, written from the program's callers.
Imports System.IO
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace eyaz

    ''' <summary>
    ''' Wraps one grid view and re-raises its events under the XGrid_ names. Cell and row access
    ''' builds small Yapi, Satir and Satirlar objects on each call, which read and write through
    ''' GridView1 by row handle and field name. Each column gets an editor picked by its kind code.
    ''' Drop-down columns keep their choice tables, so a new DataSource can reset which column is
    ''' kept and which is shown. On a right click, the grid either gives way to the form's own cell
    ''' menu or shows the form's attached menu with temporary copies of the grid's five items, which
    ''' are removed once that menu closes.
    ''' </summary>
    Public Class XGrid
        Inherits UserControl

        Public Event XGrid_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Public Event XGrid_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Public Event XGrid_Click(ByVal sender As Object, ByVal e As EventArgs)
        Public Event XGrid_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        Public Event XGrid_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        Public Event XGrid_CellValueChanged(ByVal sender As Object, ByVal e As CellValueChangedEventArgs)
        Public Event XGrid_CellValueChanging(ByVal sender As Object, ByVal e As CellValueChangedEventArgs)
        Public Event XGrid_RowCellClick(ByVal sender As Object, ByVal e As RowCellClickEventArgs)
        Public Event XGrid_RowCellStyle(ByVal sender As Object, ByVal e As RowCellStyleEventArgs)
        Public Event XGrid_But_Click(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)
        Public Event XGrid_Text_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Public Event XGrid_Text_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Public Event XGrid_FocusedRowChanged(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs)
        Public Event XGrid_FocusedColumnChanged(ByVal sender As Object, ByVal e As FocusedColumnChangedEventArgs)
        Public Event XGrid_LeftCoordChanged(ByVal sender As Object, ByVal e As EventArgs)
        Public Event XGrid_TopRowChanged(ByVal sender As Object, ByVal e As EventArgs)
        Public Event XGrid_ColumnPositionChanged(ByVal sender As Object, ByVal e As EventArgs)

        Public WithEvents GridControl1 As New GridControl
        Public WithEvents GridView1 As New GridView
        ''' <summary>The grid's own menu (MenuItem28..32) on a right click.</summary>
        Private WithEvents Menu As New ContextMenuStrip
        Private _ustMenu As ContextMenuStrip
        Private ReadOnly Ayrac As New ToolStripSeparator
        ''' <summary>The right click fell on a cell that the form answers itself (XGrid_RowCellClick, showing its own menu).</summary>
        Private _formMenusu As Boolean
        ''' <summary>The filter row on or off.</summary>
        Public WithEvents MenuItem28 As New ToolStripMenuItem("Filtre Satırı")
        Public WithEvents MenuItem29 As New ToolStripMenuItem("Excel'e Aktar")
        Public WithEvents MenuItem30 As New ToolStripMenuItem("Yazdır")
        Public WithEvents MenuItem31 As New ToolStripMenuItem("Tasarımı Kaydet")
        Public WithEvents MenuItem32 As New ToolStripMenuItem("Tasarımı Sil")
        Private _renk As Boolean

        Public Sub New()
            GridControl1.Dock = DockStyle.Fill
            GridControl1.MainView = GridView1
            GridView1.OptionsView.ShowGroupPanel = False
            Controls.Add(GridControl1)
            Menu.Items.AddRange({MenuItem28, MenuItem29, MenuItem30, MenuItem31, MenuItem32})
            GridControl1.ContextMenuStrip = Menu
            Size = New Size(300, 200)
        End Sub

        ''' <summary>A cell of the grid, as CurrentCell and Item give it.</summary>
        Public Class Yapi
            Private ReadOnly Izgara As XGrid
            Private ReadOnly Sira As Integer
            Public ReadOnly ColumnName As String
            Friend Sub New(ByVal g As XGrid, ByVal satir As Integer, ByVal kolon As String)
                Izgara = g : Sira = satir : ColumnName = kolon
            End Sub
            Public ReadOnly Property RowIndex As Integer
                Get
                    Return Sira
                End Get
            End Property
            ''' <summary>The column's place among the grid's columns.</summary>
            Public ReadOnly Property ColumnIndex As Integer
                Get
                    Dim c = Izgara.GridView1.Columns.ColumnByFieldName(ColumnName)
                    Return If(c Is Nothing, -1, Izgara.GridView1.Columns.IndexOf(c))
                End Get
            End Property
            Public ReadOnly Property ColIndex As Integer
                Get
                    Return ColumnIndex
                End Get
            End Property
            Public Property Value As Object
                Get
                    Return Izgara.GetRowCellValue(RowIndex, ColumnName)
                End Get
                Set(ByVal v As Object)
                    Izgara.GridView1.SetRowCellValue(RowIndex, ColumnName, v)
                End Set
            End Property
        End Class

        ''' <summary>A row of the grid, as Rows gives it.</summary>
        Public Class Satir
            Private ReadOnly Izgara As XGrid
            Public ReadOnly Index As Integer
            Friend Sub New(ByVal g As XGrid, ByVal i As Integer)
                Izgara = g : Index = i
            End Sub
            Public Property Selected As Boolean
                Get
                    Return Izgara.GridView1.IsRowSelected(Index)
                End Get
                Set(ByVal value As Boolean)
                    If value Then Izgara.GridView1.SelectRow(Index) Else Izgara.GridView1.UnselectRow(Index)
                End Set
            End Property
            Public ReadOnly Property Cells(ByVal Kolon As Object) As Yapi
                Get
                    Return Izgara.Item(Kolon, Index)
                End Get
            End Property
        End Class

        ''' <summary>The rows of the grid.</summary>
        Public Class Satirlar
            Private ReadOnly Izgara As XGrid
            Friend Sub New(ByVal g As XGrid)
                Izgara = g
            End Sub
            Public ReadOnly Property Count As Integer
                Get
                    Return Izgara.GridView1.RowCount
                End Get
            End Property
            Default Public ReadOnly Property Item(ByVal i As Integer) As Satir
                Get
                    Return New Satir(Izgara, i)
                End Get
            End Property
        End Class

#Region "Veri"

        ''' <summary>What the grid shows: a DataTable (or any list) given to the grid control.</summary>
        Public Property DataSource As Object
            Get
                Return GridControl1.DataSource
            End Get
            Set(ByVal value As Object)
                For Each c In GridView1.Columns
                    Secim_Uyeleri(c, value)
                Next
                GridControl1.DataSource = value
            End Set
        End Property

        ''' <summary>The number of rows shown; the designer's 0 leaves it to the data.</summary>
        Public Property RowCount As Integer
            Get
                Return GridView1.RowCount
            End Get
            Set(ByVal value As Integer)
            End Set
        End Property

        Public Property X_RowCount As Integer
            Get
                Return GridView1.RowCount
            End Get
            Set(ByVal value As Integer)
            End Set
        End Property

        Public ReadOnly Property ColumnCount As Integer
            Get
                Return GridView1.Columns.Count
            End Get
        End Property

        Public ReadOnly Property Rows As Satirlar
            Get
                Return New Satirlar(Me)
            End Get
        End Property

        ''' <summary>The focused row.</summary>
        Public Property X_Secili_Satir As Integer
            Get
                Return GridView1.FocusedRowHandle
            End Get
            Set(ByVal value As Integer)
                If value >= 0 AndAlso value < GridView1.RowCount Then GridView1.FocusedRowHandle = value
            End Set
        End Property

        Public ReadOnly Property Sec_Sat As Integer
            Get
                Return GridView1.FocusedRowHandle
            End Get
        End Property

        ''' <summary>The field of the focused column.</summary>
        Public Property X_Secili_Sutun As String
            Get
                Return If(GridView1.FocusedColumn Is Nothing, "", GridView1.FocusedColumn.FieldName)
            End Get
            Set(ByVal value As String)
                Dim c = If(String.IsNullOrEmpty(value), Nothing, GridView1.Columns.ColumnByFieldName(value))
                If c IsNot Nothing Then GridView1.FocusedColumn = c
            End Set
        End Property

        ''' <summary>The focused cell: none (Nothing) when the grid has no row, as the callers that read it in a Try expect; its RowIndex is -1 when rows are there but none is focused. Setting it moves the focus there.</summary>
        Public Property CurrentCell As Yapi
            Get
                If GridView1.RowCount = 0 Then Return Nothing
                Dim satir As Integer = GridView1.FocusedRowHandle
                If satir < 0 OrElse satir >= GridView1.RowCount Then satir = -1
                Return New Yapi(Me, satir, X_Secili_Sutun)
            End Get
            Set(ByVal value As Yapi)
                If value Is Nothing Then Return
                X_SetCurrentCell(value.RowIndex, value.ColumnName)
            End Set
        End Property

        ''' <summary>The cell of column Kolon (its field or its place) in row Satir.</summary>
        Default Public ReadOnly Property Item(ByVal Kolon As Object, ByVal Satir As Integer) As Yapi
            Get
                Return New Yapi(Me, Satir, Kolon_Adi(Kolon))
            End Get
        End Property

        Private Function Kolon_Adi(ByVal Kolon As Object) As String
            If TypeOf Kolon Is String Then Return CStr(Kolon)
            If TypeOf Kolon Is GridColumn Then Return CType(Kolon, GridColumn).FieldName
            Dim i As Integer = CInt(Kolon)
            If i >= 0 AndAlso i < GridView1.Columns.Count Then Return GridView1.Columns(i).FieldName
            Return ""
        End Function

        Public Function GetRowCellValue(ByVal Satir As Integer, ByVal Kolon As Object) As Object
            Dim ad As String = Kolon_Adi(Kolon)
            If Satir < 0 OrElse Satir >= GridView1.RowCount OrElse GridView1.Columns.ColumnByFieldName(ad) Is Nothing AndAlso Not Tabloda_Var(ad) Then Return Nothing
            Return GridView1.GetRowCellValue(Satir, ad)
        End Function

        Private Function Tabloda_Var(ByVal ad As String) As Boolean
            Dim t = TryCast(DataSource, DataTable)
            If t Is Nothing AndAlso TypeOf DataSource Is DataView Then t = CType(DataSource, DataView).Table
            Return t IsNot Nothing AndAlso t.Columns.Contains(ad)
        End Function

        Public Function X_NULA(ByVal Satir As Integer, ByVal Kolon As String) As String
            Dim d = GetRowCellValue(Satir, Kolon)
            If d Is Nothing OrElse IsDBNull(d) Then Return ""
            If TypeOf d Is Date Then Return CDate(d).ToString("dd.MM.yyyy")
            Return CStr(d)
        End Function

        Public Function X_NULN(ByVal Satir As Integer, ByVal Kolon As String) As Double
            Return X_NULD(Satir, Kolon)
        End Function

        Public Function X_NULD(ByVal Satir As Integer, ByVal Kolon As String) As Double
            Dim d = GetRowCellValue(Satir, Kolon)
            If d Is Nothing OrElse IsDBNull(d) Then Return 0
            If TypeOf d Is Boolean Then Return If(CBool(d), 1, 0)
            If IsNumeric(d) Then Return CDbl(d)
            Return Val(CStr(d))
        End Function

        Public Function X_IsRowSelected(ByVal Satir As Integer) As Boolean
            Return GridView1.IsRowSelected(Satir)
        End Function

        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                Return GridView1.SelectedRowsCount
            End Get
        End Property

        ''' <summary>Focuses row Satir at column Kolon (a field name or the column's place).</summary>
        Public Sub X_SetCurrentCell(ByVal Satir As Integer, ByVal Kolon As Object)
            If Satir >= 0 AndAlso Satir < GridView1.RowCount Then GridView1.FocusedRowHandle = Satir
            Dim c = GridView1.Columns.ColumnByFieldName(Kolon_Adi(Kolon))
            If c IsNot Nothing Then GridView1.FocusedColumn = c
        End Sub

        ''' <summary>Where cell (Satir, column number Kolon) is on this control.</summary>
        Public Function X_Koordinat(ByVal Satir As Integer, ByVal Kolon As Integer) As Rectangle
            Dim g = GridControl1.Izgara
            If Kolon < 0 OrElse Kolon >= GridView1.Columns.Count OrElse Satir < 0 OrElse Satir >= g.Rows.Count Then Return Rectangle.Empty
            Dim gc = GridView1.Columns(Kolon)
            For Each k As DataGridViewColumn In g.Columns
                If k.Tag Is gc Then
                    Dim r = g.GetCellDisplayRectangle(k.Index, Satir, False)
                    r.Offset(GridControl1.Left + g.Left, GridControl1.Top + g.Top)
                    Return r
                End If
            Next
            Return Rectangle.Empty
        End Function

#End Region

#Region "Kolonlar"

        ''' <summary>
        ''' Adds (or sets again) the column of field Alan at place Sira. Tur: T text, HM/HMZ amounts (Z: with a total),
        ''' TZ text with a count, CH/CHK check box, BT text with a button (XGrid_But_Click), TAR/TB date, SAAT time,
        ''' X text. Hizasi: a DataGridViewContentAlignment value (DGHC, HorzAlignment, X_Kolon_Tur.Text).
        ''' </summary>
        Public Function X_Kolon_Ekle(ByVal Tur As String, ByVal Sira As Integer, ByVal Baslik As String, ByVal Alan As String, ByVal Genislik As Integer,
                                     Optional ByVal Uzunluk As Integer = 0, Optional ByVal Varsayilan As String = "", Optional ByVal Format As String = "",
                                     Optional ByVal Hizasi As Object = Nothing, Optional ByVal SaltOkunur As Boolean = False, Optional ByVal Gorunur As Boolean = True,
                                     Optional ByVal Arka As Color = Nothing, Optional ByVal Yazi As Color = Nothing,
                                     Optional ByVal Siralama As DataGridViewColumnSortMode = DataGridViewColumnSortMode.Automatic,
                                     Optional ByVal Yazi_Tipi As Font = Nothing) As GridColumn
            Tur = UCase(Trim(If(Tur, "T")))
            Dim c = GridView1.Columns.ColumnByFieldName(Alan)
            If c Is Nothing Then
                c = New GridColumn With {.FieldName = Alan, .Name = Alan}
                GridView1.Columns.Add(c)
            End If
            c.Caption = Baslik
            If Genislik > 0 Then c.Width = Genislik
            c.Visible = Gorunur
            If Gorunur Then c.VisibleIndex = Sira
            c.OptionsColumn.AllowEdit = Not SaltOkunur
            c.OptionsColumn.AllowSort = If(Siralama = DataGridViewColumnSortMode.NotSortable, DevExpress.Utils.DefaultBoolean.False, DevExpress.Utils.DefaultBoolean.Default)
            If Not Arka.IsEmpty Then c.AppearanceCell.BackColor = Arka
            If Not Yazi.IsEmpty Then c.AppearanceCell.ForeColor = Yazi
            If Yazi_Tipi IsNot Nothing Then c.AppearanceCell.Font = Yazi_Tipi
            Select Case eyazdll4.IZGARA2.Hiza(Hizasi)
                Case DataGridViewContentAlignment.MiddleRight : c.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                Case DataGridViewContentAlignment.MiddleCenter : c.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                Case DataGridViewContentAlignment.MiddleLeft : c.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
            End Select
            If Format <> "" Then
                c.DisplayFormat.FormatType = If(Tur = "TAR" OrElse Tur = "TB" OrElse Tur = "SAAT" OrElse Format.Contains("yy") OrElse Format.Contains("HH"),
                                                DevExpress.Utils.FormatType.DateTime, DevExpress.Utils.FormatType.Numeric)
                c.DisplayFormat.FormatString = Format
            ElseIf Tur = "TAR" OrElse Tur = "TB" Then
                c.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                c.DisplayFormat.FormatString = "dd.MM.yyyy"
            ElseIf Tur = "SAAT" Then
                c.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                c.DisplayFormat.FormatString = "HH:mm"
            End If
            c.Tag = Varsayilan
            c.ColumnEdit = Duzenleyici(Tur, Uzunluk)
            Return c
        End Function

        ''' <summary>The same for a column whose values are chosen from Tablo (CB, CBRO, CBROO, XCB).</summary>
        Public Function X_Kolon_Ekle(ByVal Tur As String, ByVal Tablo As DataTable, ByVal Sira As Integer, ByVal Baslik As String, ByVal Alan As String, ByVal Genislik As Integer,
                                     Optional ByVal Uzunluk As Integer = 0, Optional ByVal Varsayilan As String = "", Optional ByVal Format As String = "",
                                     Optional ByVal Hizasi As Object = Nothing, Optional ByVal SaltOkunur As Boolean = False, Optional ByVal Gorunur As Boolean = True,
                                     Optional ByVal Arka As Color = Nothing, Optional ByVal Yazi As Color = Nothing,
                                     Optional ByVal Siralama As DataGridViewColumnSortMode = DataGridViewColumnSortMode.Automatic,
                                     Optional ByVal Yazi_Tipi As Font = Nothing) As GridColumn
            Dim c = X_Kolon_Ekle(Tur, Sira, Baslik, Alan, Genislik, Uzunluk, Varsayilan, Format, Hizasi, SaltOkunur, Gorunur, Arka, Yazi, Siralama, Yazi_Tipi)
            Secenekler(Alan) = Tablo
            Dim secim = TryCast(c.ColumnEdit, RepositoryItemLookUpEdit)
            If secim IsNot Nothing Then
                secim.DataSource = Tablo
                Secim_Uyeleri(c, DataSource)
                c.ColumnEdit = secim
            End If
            Return c
        End Function

        ''' <summary>The choice tables of the drop-down columns, by field.</summary>
        Private ReadOnly Secenekler As New Dictionary(Of String, DataTable)

        ''' <summary>
        ''' What a drop-down column keeps and shows. The choice table names its column of the field after the field: that column is
        ''' kept when its kind (text or number) is the field's, else the table's first column (the id). A kept text is shown as it
        ''' is; a kept id shows the field's text column of the table, or else its last text column.
        ''' </summary>
        Private Sub Secim_Uyeleri(ByVal c As GridColumn, ByVal veri As Object)
            Dim secim = TryCast(c.ColumnEdit, RepositoryItemLookUpEdit)
            Dim t = If(secim Is Nothing, Nothing, TryCast(secim.DataSource, DataTable))
            If t Is Nothing OrElse t.Columns.Count = 0 Then Return
            Dim vt = TryCast(veri, DataTable)
            If vt Is Nothing AndAlso TypeOf veri Is DataView Then vt = CType(veri, DataView).Table
            Dim metin = Function(k As DataColumn) k IsNot Nothing AndAlso k.DataType Is GetType(String)
            Dim ayni As DataColumn = If(t.Columns.Contains(c.FieldName), t.Columns(c.FieldName), Nothing)
            Dim alan As DataColumn = If(vt IsNot Nothing AndAlso vt.Columns.Contains(c.FieldName), vt.Columns(c.FieldName), Nothing)
            Dim deger As DataColumn = If(ayni IsNot Nothing AndAlso (alan Is Nothing OrElse metin(ayni) = metin(alan)), ayni, t.Columns(0))
            Dim goster As DataColumn = If(metin(deger), deger, If(metin(ayni), ayni, t.Columns.Cast(Of DataColumn)().LastOrDefault(Function(k) metin(k))))
            secim.ValueMember = deger.ColumnName
            secim.DisplayMember = If(goster, deger).ColumnName
        End Sub

        Private Function Duzenleyici(ByVal Tur As String, ByVal Uzunluk As Integer) As RepositoryItem
            Dim r As RepositoryItem
            If Tur = "BT" Then
                Dim b As New RepositoryItemButtonEdit
                AddHandler b.ButtonClick, Sub(s, e) RaiseEvent XGrid_But_Click(s, e)
                r = b
            ElseIf Tur = "HM" OrElse Tur = "HMZ" Then
                r = New RepositoryItemCalcEdit
            ElseIf Tur = "CH" OrElse Tur = "CHK" Then
                r = New RepositoryItemCheckEdit
            ElseIf Tur = "CB" OrElse Tur = "CBRO" OrElse Tur = "CBROO" Then
                r = New RepositoryItemLookUpEdit
            Else
                r = New RepositoryItemTextEdit
            End If
            AddHandler r.KeyDown, Sub(s, e) RaiseEvent XGrid_Text_KeyDown(s, e)
            AddHandler r.KeyPress, Sub(s, e) RaiseEvent XGrid_Text_KeyPress(s, e)
            Return r
        End Function

        ''' <summary>Turns the filter row off and clears the filters.</summary>
        Public Sub Filtre_Kapat()
            GridView1.OptionsView.ShowAutoFilterRow = False
            GridView1.ClearColumnsFilter()
        End Sub

        ''' <summary>Rows in two colours.</summary>
        Public Property Renk_Tayfi As Boolean
            Get
                Return _renk
            End Get
            Set(ByVal value As Boolean)
                _renk = value
                GridView1.OptionsView.EnableAppearanceEvenRow = value
                If value Then GridView1.Appearance.EvenRow.BackColor = Color.FromArgb(235, 242, 250)
            End Set
        End Property

        ''' <summary>Asks for a text and focuses the next row holding it in any shown column; the row, or -1.</summary>
        Public Function Tabloda_Arama() As Long
            Dim aranan As String = InputBox("Aranacak metin", "Tabloda Arama")
            If aranan = "" Then Return -1
            Dim bas As Integer = Math.Max(GridView1.FocusedRowHandle + 1, 0)
            For n As Integer = 0 To GridView1.RowCount - 1
                Dim i As Integer = (bas + n) Mod Math.Max(GridView1.RowCount, 1)
                For Each c In GridView1.Columns
                    If c.Visible AndAlso CStr(If(GridView1.GetRowCellDisplayText(i, c), "")).IndexOf(aranan, StringComparison.CurrentCultureIgnoreCase) >= 0 Then
                        GridView1.FocusedRowHandle = i
                        GridView1.FocusedColumn = c
                        Return i
                    End If
                Next
            Next
            Return -1
        End Function

#End Region

#Region "Tasarım"

        ''' <summary>Where this grid's layout is kept: Tasarim\FORM_GRID.xml beside the program.</summary>
        Private Function Tasarim_Dosyasi() As String
            Dim f = FindForm()
            Return Path.Combine(Application.StartupPath, "Tasarim", If(f Is Nothing, "", f.Name) & "_" & Name & ".xml")
        End Function

        ''' <summary>Gives the columns the widths and order saved with X_Tasarim_Kaydet, if any.</summary>
        Public Sub X_Tasarim_Yukle()
            Try
                Dim d = Tasarim_Dosyasi()
                If File.Exists(d) Then GridView1.RestoreLayoutFromXml(d)
            Catch ex As Exception
            End Try
        End Sub

        Public Sub X_Tasarim_Kaydet()
            Try
                Dim d = Tasarim_Dosyasi()
                Directory.CreateDirectory(Path.GetDirectoryName(d))
                GridView1.SaveLayoutToXml(d)
            Catch ex As Exception
                eyazdll4.MKUTU("Tasarım kaydedilemedi: " & ex.Message, "T", "Uyarı")
            End Try
        End Sub

        Public Sub X_Tasarim_Sil()
            Try
                Dim d = Tasarim_Dosyasi()
                If File.Exists(d) Then File.Delete(d)
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' The menu that the form attaches to the grid (or its ContextMenu). The inner grid's own menu would hide it, so a right
        ''' click on the grid shows this menu with the grid's own items after its own.
        ''' </summary>
        Public Overrides Property ContextMenuStrip As ContextMenuStrip
            Get
                Return _ustMenu
            End Get
            Set(ByVal value As ContextMenuStrip)
                If _ustMenu Is value Then Return
                If _ustMenu IsNot Nothing Then RemoveHandler _ustMenu.Closed, AddressOf UstMenu_Closed
                _ustMenu = value
                If value IsNot Nothing Then AddHandler value.Closed, AddressOf UstMenu_Closed
            End Set
        End Property

        Private Sub Menu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Menu.Opening
            If _formMenusu Then
                _formMenusu = False
                e.Cancel = True
            ElseIf _ustMenu IsNot Nothing OrElse ContextMenu IsNot Nothing Then
                e.Cancel = True
                Dim yer As Point = PointToClient(Cursor.Position)
                If _ustMenu IsNot Nothing Then
                    BeginInvoke(New Action(Sub() Ust_Menu_Goster(yer)))
                Else
                    BeginInvoke(New Action(Sub() Eski_Menu_Goster(yer)))
                End If
            End If
        End Sub

        ''' <summary>The same for a menu of the older kind (ContextMenu) that the form attaches: it shows while it is open, then
        ''' the copies go.</summary>
        Private Sub Eski_Menu_Goster(ByVal yer As Point)
            Dim m As ContextMenu = ContextMenu
            If m Is Nothing Then Return
            Dim eklenen As New List(Of MenuItem) From {m.MenuItems.Add("-")}
            For Each o As ToolStripMenuItem In {MenuItem28, MenuItem29, MenuItem30, MenuItem31, MenuItem32}
                If Not o.Available Then Continue For
                Dim oge As ToolStripMenuItem = o
                Dim kopya As MenuItem = m.MenuItems.Add(o.Text, Sub() oge.PerformClick())
                kopya.Enabled = o.Enabled
                kopya.Checked = o.Checked
                eklenen.Add(kopya)
            Next
            m.Show(Me, yer)
            BeginInvoke(New Action(Sub()
                                       For Each k In eklenen
                                           m.MenuItems.Remove(k)
                                       Next
                                   End Sub))
        End Sub

        ''' <summary>Shows the form's menu with a copy of each of the grid's own items (clicking one clicks the item).</summary>
        Private Sub Ust_Menu_Goster(ByVal yer As Point)
            If _ustMenu Is Nothing Then Return
            Ogeleri_Kaldir()
            _ustMenu.Items.Add(Ayrac)
            For Each o As ToolStripMenuItem In {MenuItem28, MenuItem29, MenuItem30, MenuItem31, MenuItem32}
                If Not o.Available Then Continue For
                Dim oge As ToolStripMenuItem = o
                Dim kopya As New ToolStripMenuItem(o.Text) With {.Enabled = o.Enabled, .Checked = o.Checked}
                AddHandler kopya.Click, Sub() oge.PerformClick()
                Kopyalar.Add(kopya)
                _ustMenu.Items.Add(kopya)
            Next
            _ustMenu.Show(Me, yer)
        End Sub

        Private ReadOnly Kopyalar As New List(Of ToolStripItem)

        Private Sub Ogeleri_Kaldir()
            If Ayrac.Owner IsNot Nothing Then Ayrac.Owner.Items.Remove(Ayrac)
            For Each k In Kopyalar
                If k.Owner IsNot Nothing Then k.Owner.Items.Remove(k)
            Next
            Kopyalar.Clear()
        End Sub

        ''' <summary>The copies leave the form's menu once it is closed (after the clicked item has run).</summary>
        Private Sub UstMenu_Closed(ByVal sender As Object, ByVal e As ToolStripDropDownClosedEventArgs)
            If IsHandleCreated Then BeginInvoke(New Action(AddressOf Ogeleri_Kaldir)) Else Ogeleri_Kaldir()
        End Sub

        Private Sub MenuItem28_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem28.Click
            GridView1.OptionsView.ShowAutoFilterRow = Not GridView1.OptionsView.ShowAutoFilterRow
            If Not GridView1.OptionsView.ShowAutoFilterRow Then GridView1.ClearColumnsFilter()
        End Sub

        Private Sub MenuItem29_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem29.Click
            Using d As New SaveFileDialog With {.Filter = "Excel (*.xlsx)|*.xlsx", .FileName = Name & ".xlsx"}
                If d.ShowDialog(FindForm()) = DialogResult.OK Then GridControl1.ExportToXlsx(d.FileName)
            End Using
        End Sub

        Private Sub MenuItem30_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem30.Click
            GridControl1.ShowPrintPreview()
        End Sub

        Private Sub MenuItem31_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem31.Click
            X_Tasarim_Kaydet()
        End Sub

        Private Sub MenuItem32_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem32.Click
            X_Tasarim_Sil()
        End Sub

#End Region

#Region "Olaylar"

        Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridView1.KeyDown
            RaiseEvent XGrid_KeyDown(sender, e)
        End Sub

        Private Sub GridView1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles GridView1.KeyPress
            RaiseEvent XGrid_KeyPress(sender, e)
        End Sub

        Private Sub GridView1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GridView1.Click
            RaiseEvent XGrid_Click(sender, e)
        End Sub

        Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles GridView1.DoubleClick
            RaiseEvent XGrid_DoubleClick(sender, e)
        End Sub

        Private Sub GridView1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles GridView1.MouseDown
            _formMenusu = False
            RaiseEvent XGrid_MouseDown(sender, e)
        End Sub

        Private Sub GridView1_CellValueChanged(ByVal sender As Object, ByVal e As CellValueChangedEventArgs) Handles GridView1.CellValueChanged
            RaiseEvent XGrid_CellValueChanged(sender, e)
        End Sub

        Private Sub GridView1_CellValueChanging(ByVal sender As Object, ByVal e As CellValueChangedEventArgs) Handles GridView1.CellValueChanging
            RaiseEvent XGrid_CellValueChanging(sender, e)
        End Sub

        Private Sub GridView1_RowCellClick(ByVal sender As Object, ByVal e As RowCellClickEventArgs) Handles GridView1.RowCellClick
            RaiseEvent XGrid_RowCellClick(sender, e)
            ' the form answers a right click on a cell itself (its handlers show their own menu there)
            If e.Button = MouseButtons.Right AndAlso XGrid_RowCellClickEvent IsNot Nothing Then _formMenusu = True
        End Sub

        Private Sub GridView1_RowCellStyle(ByVal sender As Object, ByVal e As RowCellStyleEventArgs) Handles GridView1.RowCellStyle
            RaiseEvent XGrid_RowCellStyle(sender, e)
        End Sub

        Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
            RaiseEvent XGrid_FocusedRowChanged(sender, e)
        End Sub

        Private Sub GridView1_FocusedColumnChanged(ByVal sender As Object, ByVal e As FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
            RaiseEvent XGrid_FocusedColumnChanged(sender, e)
        End Sub

        Private Sub GridView1_LeftCoordChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridView1.LeftCoordChanged
            RaiseEvent XGrid_LeftCoordChanged(sender, e)
        End Sub

        Private Sub GridView1_TopRowChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridView1.TopRowChanged
            RaiseEvent XGrid_TopRowChanged(sender, e)
        End Sub

        Private Sub GridView1_ColumnPositionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridView1.ColumnPositionChanged
            RaiseEvent XGrid_ColumnPositionChanged(sender, e)
        End Sub

        ''' <summary>A typed choice column's (XCB) editor offers the names of its choice table as the user types.</summary>
        Private Sub GridView1_ShownEditor(ByVal sender As Object, ByVal e As EventArgs) Handles GridView1.ShownEditor
            Dim t As DataTable = Nothing
            Dim kutu = TryCast(GridControl1.Izgara.EditingControl, TextBox)
            If kutu Is Nothing OrElse GridView1.FocusedColumn Is Nothing OrElse Not Secenekler.TryGetValue(GridView1.FocusedColumn.FieldName, t) OrElse t Is Nothing Then Return
            Dim kolon As DataColumn = If(t.Columns.Contains("a_adi"), t.Columns("a_adi"), t.Columns.Cast(Of DataColumn)().LastOrDefault(Function(c) c.DataType Is GetType(String)))
            If kolon Is Nothing Then Return
            Dim liste As New AutoCompleteStringCollection
            For Each r As DataRow In t.Rows
                If Not IsDBNull(r(kolon)) Then liste.Add(CStr(r(kolon)))
            Next
            kutu.AutoCompleteCustomSource = liste
            kutu.AutoCompleteSource = AutoCompleteSource.CustomSource
            kutu.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            GridControl1.Izgara.Focus()
        End Sub

#End Region

    End Class

End Namespace
