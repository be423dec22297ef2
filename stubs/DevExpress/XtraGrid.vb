' Stands in for DevExpress (DevExpress.XtraGrid): the grid control and its views on a Windows Forms
' DataGridView. A view shows the rows of its control's DataSource in its columns, lets them be edited
' and selected, and raises its events with the row handle (the row's place on screen) and the column.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid

    ''' <summary>The DataGridView inside a grid control. Enter, Tab and Escape typed in a cell editor
    ''' go first to EditorTusu, as the editor's own keys do.</summary>
    Public Class GridIzgara
        Inherits DataGridView
        Public Event EditorTusu As KeyEventHandler
        Public Sub New()
            DoubleBuffered = True
        End Sub
        Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
            Dim tus = keyData And Keys.KeyCode
            If IsCurrentCellInEditMode AndAlso EditingControl IsNot Nothing AndAlso (tus = Keys.Enter OrElse tus = Keys.Tab OrElse tus = Keys.Escape) Then
                Dim e As New KeyEventArgs(keyData)
                RaiseEvent EditorTusu(EditingControl, e)
                If e.Handled Then Return True
            End If
            Return MyBase.ProcessDialogKey(keyData)
        End Function
    End Class

    Public Class ViewRepositoryCollection
        Inherits System.Collections.ObjectModel.Collection(Of BaseView)
        Public Sub AddRange(views As BaseView())
            For Each v In views
                If Not Contains(v) Then Add(v)
            Next
        End Sub
    End Class

    Public Class GridLevelNode
        Public Property RelationName As String
        Public Property LevelTemplate As BaseView
        Public ReadOnly Property Nodes As New GridLevelNodeCollection
    End Class

    Public Class GridLevelNodeCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridLevelNode)
        ''' <summary>Names the view that shows the rows of a relation of the data.</summary>
        Friend Sahip As GridControl
        Public Overloads Function Add(relationName As String, template As BaseView) As GridLevelNode
            Dim n As New GridLevelNode With {.RelationName = relationName, .LevelTemplate = template}
            Add(n)
            If template IsNot Nothing Then template.DetayKaynagi = Sahip
            If Sahip IsNot Nothing Then Sahip.DetaylariGoster()
            Return n
        End Function
    End Class

    ''' <summary>The grid control: a panel with the view caption at the top and the rows below it.</summary>
    Public Class GridControl
        Inherits Panel
        Implements ISupportInitialize

        Public Const InvalidRowHandle As Integer = Integer.MinValue
        Public Const NewItemRowHandle As Integer = Integer.MinValue + 1

        Private _mainView As BaseView
        Private _dataSource As Object
        Public ReadOnly Property Izgara As New GridIzgara
        Public ReadOnly Property ViewCollection As New ViewRepositoryCollection
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public ReadOnly Property LevelTree As New GridLevelNode
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub New()
            LevelTree.Nodes.Sahip = Me
            Izgara.Dock = DockStyle.Fill
            Izgara.AutoGenerateColumns = False
            Izgara.AllowUserToAddRows = False
            Izgara.AllowUserToDeleteRows = False
            Izgara.RowHeadersWidth = 24
            Izgara.BackgroundColor = SystemColors.Window
            Izgara.BorderStyle = BorderStyle.None
            Izgara.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Izgara.MultiSelect = False
            Izgara.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            BorderStyle = BorderStyle.FixedSingle
            Controls.Add(Izgara)
            ResizeRedraw = True
        End Sub

        ''' <summary>The view that shows the data; a new grid makes a GridView of its own when none is set.</summary>
        Public Property MainView As BaseView
            Get
                If _mainView Is Nothing Then
                    Dim v As New GridView
                    v.GridControl = Me
                End If
                Return _mainView
            End Get
            Set(value As BaseView)
                If value Is _mainView Then Return
                Dim eski = _mainView
                _mainView = value
                If eski IsNot Nothing AndAlso eski.GridControl Is Me Then eski.GridControl = Nothing
                If value IsNot Nothing Then
                    If Not ViewCollection.Contains(value) Then ViewCollection.Add(value)
                    If value.GridControl IsNot Me Then value.GridControl = Me
                End If
            End Set
        End Property

        Friend ReadOnly Property AnaGorunum As BaseView
            Get
                Return _mainView
            End Get
        End Property

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                Dim v = TryCast(MainView, ColumnView)
                If v IsNot Nothing Then v.KaynakDegisti()
            End Set
        End Property

        ''' <summary>Gives each detail view of the level tree the child rows of the focused master row, through the relation it is named by.</summary>
        Friend Sub DetaylariGoster()
            If LevelTree.Nodes.Count = 0 Then Return
            Dim v = TryCast(MainView, ColumnView)
            Dim satir As Integer = If(v Is Nothing, -1, v.FocusedRowHandle)
            Dim drv As DataRowView = Nothing
            If satir >= 0 AndAlso satir < Izgara.Rows.Count Then drv = TryCast(Izgara.Rows(satir).DataBoundItem, DataRowView)
            For Each n In LevelTree.Nodes
                If n.LevelTemplate Is Nothing OrElse n.LevelTemplate.GridControl Is Nothing OrElse n.LevelTemplate.GridControl Is Me Then Continue For
                Dim cocuk As DataView = Nothing
                If drv IsNot Nothing AndAlso drv.Row.Table.ChildRelations.Contains(n.RelationName) Then cocuk = drv.CreateChildView(n.RelationName)
                n.LevelTemplate.GridControl.DataSource = cocuk
            Next
        End Sub

        Public ReadOnly Property IsPrintingAvailable As Boolean
            Get
                Return True
            End Get
        End Property

        ''' <summary>Leaves room for the view caption above the rows.</summary>
        Friend Sub UstBoslukAyarla(yukseklik As Integer)
            Padding = New Padding(0, yukseklik, 0, 0)
            Invalidate()
        End Sub

        Friend ReadOnly Property BaslikAlani As Rectangle
            Get
                Return New Rectangle(0, 0, ClientSize.Width, Padding.Top)
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim v = TryCast(_mainView, GridView)
            If v IsNot Nothing AndAlso Padding.Top > 0 Then
                Dim r = BaslikAlani
                e.Graphics.FillRectangle(SystemBrushes.Control, r)
                TextRenderer.DrawText(e.Graphics, v.ViewCaption, v.Appearance.ViewCaption.Font, r, SystemColors.ControlText,
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End If
            MyBase.OnPaint(e)
        End Sub

        ''' <summary>Writes the rows of the main view, as shown, to an Excel workbook.</summary>
        Public Sub ExportToXlsx(filePath As String)
            Dim v = TryCast(MainView, ColumnView)
            If v Is Nothing Then Return
            Dim kolonlar = v.GorunenKolonlar()
            Dim basliklar = kolonlar.Select(Function(c) c.GetCaption).ToList()
            Dim satirlar As New List(Of Object())
            For i = 0 To v.RowCount - 1
                Dim h = i
                satirlar.Add(kolonlar.Select(Function(c) v.GetRowCellValue(h, c)).ToArray())
            Next
            XlsxYazici.Yaz(filePath, basliklar, satirlar)
        End Sub

        Public Sub ShowPrintPreview()
            Dim v = TryCast(MainView, ColumnView)
            If v Is Nothing Then Return
            TabloYazdirici.Onizle(v, FindForm())
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    ''' <summary>A view of a grid control.</summary>
    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Private _grid As GridControl
        Private _caption As String = ""
        Public Property Name As String = ""
        Public Property Tag As Object

        Public Property GridControl As GridControl
            Get
                Return _grid
            End Get
            Set(value As GridControl)
                If value Is _grid Then Return
                Dim eski = _grid
                _grid = value
                If eski IsNot Nothing AndAlso eski.AnaGorunum Is Me Then eski.MainView = Nothing
                If eski IsNot Nothing Then Coz(eski)
                If value IsNot Nothing Then
                    value.MainView = Me
                    Bagla(value)
                End If
            End Set
        End Property

        Public Property ViewCaption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                If _grid IsNot Nothing Then _grid.Invalidate()
            End Set
        End Property

        ''' <summary>The list the view shows: for a table, a view of it (made by its DataSet's view manager when it has one).</summary>
        Public ReadOnly Property DataSource As Object
            Get
                Return Liste()
            End Get
        End Property

        Private _tablo As DataTable
        Private _tabloGorunumu As DataView

        ''' <summary>The grid's data as a bindable list; a view that shows detail rows lists the ones it was given.</summary>
        Friend Overridable Function Liste() As Object
            If _grid Is Nothing Then Return Nothing
            Dim k = _grid.DataSource
            If TypeOf k Is DataSet AndAlso DirectCast(k, DataSet).Tables.Count > 0 Then
                Dim ds = DirectCast(k, DataSet)
                k = ds.Tables(0)
            End If
            Dim t = TryCast(k, DataTable)
            If t Is Nothing Then _tablo = Nothing : _tabloGorunumu = Nothing : Return k
            If t IsNot _tablo Then
                _tablo = t
                _tabloGorunumu = If(t.DataSet Is Nothing, t.DefaultView, t.DataSet.DefaultViewManager.CreateDataView(t))
            End If
            Return _tabloGorunumu
        End Function

        ''' <summary>True for a view that a grid's level tree names to show the detail rows of its master rows.</summary>
        Public ReadOnly Property IsDetailView As Boolean
            Get
                Return DetayKaynagi IsNot Nothing
            End Get
        End Property

        ''' <summary>The master grid whose level tree names this view.</summary>
        Friend Property DetayKaynagi As GridControl

        Public MustOverride ReadOnly Property RowCount As Integer
        Protected MustOverride Sub Bagla(grid As GridControl)
        Protected MustOverride Sub Coz(grid As GridControl)

        Public Sub Focus()
            If _grid IsNot Nothing Then _grid.Izgara.Focus()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A view of rows and columns.</summary>
    Public MustInherit Class ColumnView
        Inherits BaseView

        Public ReadOnly Property Columns As GridColumnCollection

        Public Sub New()
            Columns = New GridColumnCollection(Me)
        End Sub

        Friend MustOverride Sub KolonlarDegisti()
        Friend MustOverride Sub KolonDegisti(c As GridColumn)
        Friend MustOverride Sub KaynakDegisti()
        Public MustOverride Function GetRowCellValue(rowHandle As Integer, column As Object) As Object
        Public MustOverride Sub SetRowCellValue(rowHandle As Integer, column As Object, value As Object)
        Public MustOverride Property FocusedRowHandle As Integer
        Public MustOverride Property FocusedColumn As GridColumn
        Public MustOverride Sub UnselectRow(rowHandle As Integer)

        Friend Function GorunenKolonlar() As List(Of GridColumn)
            Return Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
        End Function
    End Class

End Namespace
