' Stands in for DevExpress (DevExpress.XtraGrid): the grid's columns, options, appearances and event
' arguments. The grid itself is in XtraGrid.vb.
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.Utils

    Public Enum FormatType
        None = 0
        Numeric = 1
        DateTime = 2
        Custom = 3
    End Enum

    ''' <summary>How a value is written: FormatString as .NET format text.</summary>
    Public Class FormatInfo
        Friend Degisti As Action
        Private _tip As FormatType, _metin As String = ""
        Public Property FormatType As FormatType
            Get
                Return _tip
            End Get
            Set(value As FormatType)
                _tip = value : Degisti?.Invoke()
            End Set
        End Property
        Public Property FormatString As String
            Get
                Return _metin
            End Get
            Set(value As String)
                _metin = If(value, "") : Degisti?.Invoke()
            End Set
        End Property
        ''' <summary>The format text for a DataGridView cell style ("{0:n2}" becomes "n2").</summary>
        Friend ReadOnly Property HucreBicimi As String
            Get
                Dim m = _metin
                ' For "{0:n2}" (six characters), Substring(3, 2) keeps "n2". Text that does not
                ' both open with "{0:" and close with "}", such as "n2" or "{0:n2} kg", is
                ' returned unchanged, and FormatType is not read here.
                If m.StartsWith("{0:") AndAlso m.EndsWith("}") Then m = m.Substring(3, m.Length - 4)
                Return m
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class OptionsColumn
        Friend Degisti As Action
        Private _allowEdit As Boolean = True, _readOnly As Boolean
        Public Property AllowEdit As Boolean
            Get
                Return _allowEdit
            End Get
            Set(value As Boolean)
                _allowEdit = value : Degisti?.Invoke()
            End Set
        End Property
        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value : Degisti?.Invoke()
            End Set
        End Property
        Public Property AllowSort As DefaultBoolean = DefaultBoolean.Default
    End Class

    ''' <summary>A column of a grid view: the field it shows, its caption, place, width, editor and look.</summary>
    Public Class GridColumn
        Inherits System.ComponentModel.Component

        Private _name As String = "", _fieldName As String = "", _caption As String = ""
        Private _visible As Boolean, _visibleIndex As Integer = -1, _width As Integer = 75
        Private _columnEdit As XtraEditors.Repository.RepositoryItem
        Private _unbound As String = ""
        Friend View As ColumnView

        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public Property Tag As Object

        Public Sub New()
            Dim d As Action = Sub() Degisti()
            OptionsColumn.Degisti = d
            DisplayFormat.Degisti = d
            AddHandler AppearanceCell.Changed, Sub() Degisti()
            AddHandler AppearanceHeader.Changed, Sub() Degisti()
        End Sub

        Friend Sub Degisti()
            If View IsNot Nothing Then View.KolonDegisti(Me)
        End Sub

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = If(value, "") : Degisti()
            End Set
        End Property
        Public Property FieldName As String
            Get
                Return _fieldName
            End Get
            Set(value As String)
                _fieldName = If(value, "") : Degisti()
            End Set
        End Property
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "") : Degisti()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If value AndAlso _visibleIndex < 0 AndAlso View IsNot Nothing Then _visibleIndex = View.Columns.Where(Function(c) c.Visible AndAlso c IsNot Me).Count()
                If Not value Then _visibleIndex = -1
                Degisti()
            End Set
        End Property
        Public Property VisibleIndex As Integer
            Get
                Return _visibleIndex
            End Get
            Set(value As Integer)
                _visibleIndex = value
                _visible = value >= 0
                Degisti()
            End Set
        End Property
        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value : Degisti()
            End Set
        End Property
        Public Property ColumnEdit As XtraEditors.Repository.RepositoryItem
            Get
                Return _columnEdit
            End Get
            Set(value As XtraEditors.Repository.RepositoryItem)
                _columnEdit = value : Degisti()
            End Set
        End Property
        ''' <summary>A computed column's expression, e.g. "Iif([a]==1, True, False)".</summary>
        Public Property UnboundExpression As String
            Get
                Return _unbound
            End Get
            Set(value As String)
                _unbound = If(value, "") : Degisti()
            End Set
        End Property

        ''' <summary>Index of the column in its view's Columns.</summary>
        Public ReadOnly Property ColumnHandle As Integer
            Get
                If View Is Nothing Then Return -1
                Return View.Columns.IndexOf(Me)
            End Get
        End Property
        Public ReadOnly Property AbsoluteIndex As Integer
            Get
                Return ColumnHandle
            End Get
        End Property
        Friend ReadOnly Property GetCaption As String
            Get
                Return If(_caption <> "", _caption, _fieldName)
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return GetCaption
        End Function
    End Class

    Public Class GridColumnCollection
        Implements IEnumerable(Of GridColumn)

        Private ReadOnly _liste As New List(Of GridColumn)
        Private ReadOnly _view As ColumnView

        Friend Sub New(view As ColumnView)
            _view = view
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As GridColumn
            Get
                Return _liste(index)
            End Get
        End Property
        ''' <summary>The column at a place given as a Long (a loop counter of that type).</summary>
        Default Public ReadOnly Property Item(index As Long) As GridColumn
            Get
                Return _liste(CInt(index))
            End Get
        End Property
        ''' <summary>The column of this field (or, failing that, of this name).</summary>
        Default Public ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return If(ColumnByFieldName(fieldName), ColumnByName(fieldName))
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _liste.Count
            End Get
        End Property
        Public Function ColumnByFieldName(fieldName As String) As GridColumn
            Return _liste.FirstOrDefault(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
        End Function
        Friend Function ColumnByName(name As String) As GridColumn
            Return _liste.FirstOrDefault(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase))
        End Function
        Public Function IndexOf(column As GridColumn) As Integer
            Return _liste.IndexOf(column)
        End Function
        Public Function Add(column As GridColumn) As GridColumn
            If _liste.Contains(column) Then Return column
            column.View = _view
            _liste.Add(column)
            _view.KolonlarDegisti()
            Return column
        End Function
        Public Sub AddRange(columns As GridColumn())
            For Each c In columns
                If Not _liste.Contains(c) Then c.View = _view : _liste.Add(c)
            Next
            _view.KolonlarDegisti()
        End Sub
        Public Sub Remove(column As GridColumn)
            If _liste.Remove(column) Then column.View = Nothing : _view.KolonlarDegisti()
        End Sub
        Public Sub Clear()
            For Each c In _liste
                c.View = Nothing
            Next
            _liste.Clear()
            _view.KolonlarDegisti()
        End Sub
        Public Function GetEnumerator() As IEnumerator(Of GridColumn) Implements IEnumerable(Of GridColumn).GetEnumerator
            Return _liste.GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _liste.GetEnumerator()
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Class ColumnViewOptionsBehavior
        Friend Degisti As Action
        Private _editable As Boolean = True, _readOnly As Boolean
        Public Property Editable As Boolean
            Get
                Return _editable
            End Get
            Set(value As Boolean)
                _editable = value : Degisti?.Invoke()
            End Set
        End Property
        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value : Degisti?.Invoke()
            End Set
        End Property
    End Class

    Public Class ColumnViewOptionsSelection
        Friend Degisti As Action
        Private _multi As Boolean
        Public Property MultiSelect As Boolean
            Get
                Return _multi
            End Get
            Set(value As Boolean)
                _multi = value : Degisti?.Invoke()
            End Set
        End Property
        Protected Sub Bildir()
            Degisti?.Invoke()
        End Sub
    End Class

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
        Public Sub New(prevFocusedRowHandle As Integer, focusedRowHandle As Integer)
            Me.PrevFocusedRowHandle = prevFocusedRowHandle
            Me.FocusedRowHandle = focusedRowHandle
        End Sub
    End Class
    Public Delegate Sub FocusedRowChangedEventHandler(sender As Object, e As FocusedRowChangedEventArgs)

    Public Class FocusedColumnChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PrevFocusedColumn As Columns.GridColumn
        Public ReadOnly Property FocusedColumn As Columns.GridColumn
        Public Sub New(prevFocusedColumn As Columns.GridColumn, focusedColumn As Columns.GridColumn)
            Me.PrevFocusedColumn = prevFocusedColumn
            Me.FocusedColumn = focusedColumn
        End Sub
    End Class
    Public Delegate Sub FocusedColumnChangedEventHandler(sender As Object, e As FocusedColumnChangedEventArgs)

    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As Columns.GridColumn
        Public ReadOnly Property Value As Object
        Public Sub New(rowHandle As Integer, column As Columns.GridColumn, value As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
        End Sub
    End Class
    Public Delegate Sub CellValueChangedEventHandler(sender As Object, e As CellValueChangedEventArgs)

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum GridMultiSelectMode
        RowSelect = 0
        CellSelect = 1
        CheckBoxRowSelect = 2
    End Enum

    Public Class GridOptionsSelection
        Inherits ColumnViewOptionsSelection
        Private _mode As GridMultiSelectMode
        Public Property MultiSelectMode As GridMultiSelectMode
            Get
                Return _mode
            End Get
            Set(value As GridMultiSelectMode)
                _mode = value : Bildir()
            End Set
        End Property
    End Class

    Public Class GridOptionsView
        Friend Degisti As Action
        Private _caption As Boolean, _evenRow As Boolean
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowFooter As Boolean
        Private _filtre As Boolean
        Public Property ShowAutoFilterRow As Boolean
            Get
                Return _filtre
            End Get
            Set(value As Boolean)
                _filtre = value : Degisti?.Invoke()
            End Set
        End Property
        Public Property ShowViewCaption As Boolean
            Get
                Return _caption
            End Get
            Set(value As Boolean)
                _caption = value : Degisti?.Invoke()
            End Set
        End Property
        Public Property EnableAppearanceEvenRow As Boolean
            Get
                Return _evenRow
            End Get
            Set(value As Boolean)
                _evenRow = value : Degisti?.Invoke()
            End Set
        End Property
    End Class

    Public Class GridOptionsCustomization
        Friend Degisti As Action
        Private _sort As Boolean = True
        Public Property AllowSort As Boolean
            Get
                Return _sort
            End Get
            Set(value As Boolean)
                _sort = value : Degisti?.Invoke()
            End Set
        End Property
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
        Public Property AllowQuickHideColumns As Boolean = True
    End Class

    Public Class GridViewAppearances
        Friend Degisti As Action
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property SelectedRow As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property ViewCaption As New AppearanceObject
        Public Sub New()
            For Each a In {Row, EvenRow, SelectedRow, FocusedRow, HeaderPanel, ViewCaption}
                AddHandler a.Changed, Sub() Degisti?.Invoke()
            Next
        End Sub
    End Class

    ''' <summary>A click on a cell: the mouse data plus the row and column it hit.</summary>
    Public Class RowCellClickEventArgs
        Inherits MouseEventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As Columns.GridColumn
        Public ReadOnly Property CellValue As Object
        Public Sub New(e As MouseEventArgs, rowHandle As Integer, column As Columns.GridColumn, cellValue As Object)
            MyBase.New(e.Button, e.Clicks, e.X, e.Y, e.Delta)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.CellValue = cellValue
        End Sub
    End Class
    Public Delegate Sub RowCellClickEventHandler(sender As Object, e As RowCellClickEventArgs)

    ''' <summary>Lets a handler colour one cell: Appearance is applied to it.</summary>
    Public Class RowCellStyleEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As Columns.GridColumn
        Public ReadOnly Property CellValue As Object
        Public ReadOnly Property Appearance As AppearanceObject
        Public Sub New(rowHandle As Integer, column As Columns.GridColumn, cellValue As Object, appearance As AppearanceObject)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.CellValue = cellValue
            Me.Appearance = appearance
        End Sub
    End Class
    Public Delegate Sub RowCellStyleEventHandler(sender As Object, e As RowCellStyleEventArgs)

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo

    ''' <summary>Where the parts of a grid view lie, in the grid control's coordinates.</summary>
    Public Class GridViewInfo
        Public ReadOnly Property ViewCaptionBounds As Rectangle
        Public Sub New(viewCaptionBounds As Rectangle)
            Me.ViewCaptionBounds = viewCaptionBounds
        End Sub
    End Class

End Namespace
