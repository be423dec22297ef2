' Stands in for DevExpress (DevExpress.XtraTreeList): a tree list on the Windows Forms TreeView, built
' from a DataTable by KeyFieldName/ParentFieldName; each node shows its row's values and can be styled
' per node through NodeCellStyle.
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList.Nodes

Namespace DevExpress.XtraTreeList

    Public Enum TreeListAnimationType
        [Default] = 0
        NeverAnimate = 1
        AnimateFocusedNode = 2
        AnimateAllContent = 3
    End Enum

    Public Enum LineStyle
        None = 0
        Percent50 = 1
        Dark = 2
        Light = 3
        Wide = 4
        Large = 5
        Solid = 6
    End Enum

    Public Class TreeListOptionsView
        Friend Sahip As TreeList
        Private _lineStyle As LineStyle = LineStyle.Percent50
        ''' <summary>
        ''' ShowColumns and ShowIndicator are only stored in this stub, which has no column header
        ''' row or indicator column to hide; DevExpress shows both by default.
        ''' </summary>
        Public Property ShowColumns As Boolean = True
        Public Property ShowIndicator As Boolean = True
        ''' <summary>
        ''' AnimationType is only stored here. Nothing in this stub reads it.
        ''' </summary>
        Public Property AnimationType As TreeListAnimationType
        Public Property TreeLineStyle As LineStyle
            Get
                Return _lineStyle
            End Get
            Set(value As LineStyle)
                _lineStyle = value
                ' Only None versus any other style matters in this stub: every other value shows
                ' the same TreeView lines, while DevExpress draws each line style differently.
                If Sahip IsNot Nothing Then Sahip.ShowLines = (value <> LineStyle.None)
            End Set
        End Property
    End Class

    Public Class TreeListAppearanceCollection
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        ''' <summary>
        ''' TreeLine is never read here. DevExpress colours the tree lines by it.
        ''' </summary>
        Public ReadOnly Property TreeLine As New AppearanceObject
    End Class

    ''' <summary>Lets a handler set the colours and font style of one node's cell.</summary>
    Public Class GetCustomNodeCellStyleEventArgs
        Inherits EventArgs
        Public ReadOnly Property Node As TreeListNode
        Public ReadOnly Property Column As Columns.TreeListColumn
        Public ReadOnly Property Appearance As AppearanceObject
        Public Sub New(node As TreeListNode, column As Columns.TreeListColumn, appearance As AppearanceObject)
            Me.Node = node
            Me.Column = column
            Me.Appearance = appearance
        End Sub
    End Class
    Public Delegate Sub GetCustomNodeCellStyleEventHandler(sender As Object, e As GetCustomNodeCellStyleEventArgs)

    ''' <summary>The tree list: the rows of DataSource as a tree, a row under the row whose key is its parent key.</summary>
    Public Class TreeList
        Inherits TreeView
        Implements System.ComponentModel.ISupportInitialize

        Private _dataSource As Object
        Private _yukleme As Integer
        Private ReadOnly _nodes As TreeListNodes
        Private ReadOnly _columns As New Columns.TreeListColumnCollection

        Public Property KeyFieldName As String = "ID"
        Public Property ParentFieldName As String = "ParentID"
        Public ReadOnly Property OptionsView As New TreeListOptionsView
        Public ReadOnly Property Appearance As New TreeListAppearanceCollection

        Public Event NodeCellStyle As GetCustomNodeCellStyleEventHandler

        Public Sub New()
            _nodes = New TreeListNodes(Me, Nothing, MyBase.Nodes)
            OptionsView.Sahip = Me
            DrawMode = TreeViewDrawMode.OwnerDrawText
            HideSelection = False
        End Sub

        Public Shadows ReadOnly Property Nodes As TreeListNodes
            Get
                Return _nodes
            End Get
        End Property

        Public ReadOnly Property Columns As Columns.TreeListColumnCollection
            Get
                Return _columns
            End Get
        End Property

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                ' The nodes are rebuilt only when DataSource is set or the last EndUnboundLoad
                ' ends. Rows added to or changed in the table later do not show, unlike
                ' DevExpress, which follows the bound source.
                _dataSource = value
                If _yukleme = 0 Then Doldur()
            End Set
        End Property

        Public Sub BeginUnboundLoad()
            _yukleme += 1
            BeginUpdate()
        End Sub

        Public Sub EndUnboundLoad()
            If _yukleme > 0 Then _yukleme -= 1
            EndUpdate()
            If _yukleme = 0 Then Doldur()
        End Sub

        Private Function Tablo() As DataTable
            If TypeOf _dataSource Is DataTable Then Return DirectCast(_dataSource, DataTable)
            ' A DataView is copied by ToTable, so SetValue on a node writes to the copy and not to
            ' the view's rows. DevExpress edits the bound source.
            If TypeOf _dataSource Is DataView Then Return DirectCast(_dataSource, DataView).ToTable()
            If TypeOf _dataSource Is DataSet AndAlso DirectCast(_dataSource, DataSet).Tables.Count > 0 Then Return DirectCast(_dataSource, DataSet).Tables(0)
            Return Nothing
        End Function

        ''' <summary>Builds the nodes from the rows: a row whose parent key names no row is a root.</summary>
        Private Sub Doldur()
            _nodes.Clear()
            Dim t = Tablo()
            If t Is Nothing Then Return
            _columns.Clear()
            For Each c As DataColumn In t.Columns
                Dim k As New Columns.TreeListColumn With {.FieldName = c.ColumnName, .Caption = c.ColumnName, .Name = "col" & c.ColumnName}
                k.Visible = Not String.Equals(c.ColumnName, KeyFieldName, StringComparison.OrdinalIgnoreCase) AndAlso
                            Not String.Equals(c.ColumnName, ParentFieldName, StringComparison.OrdinalIgnoreCase)
                _columns.Add(k)
            Next
            Dim anahtar = t.Columns(KeyFieldName), ust = t.Columns(ParentFieldName)
            Dim dugumler As New Dictionary(Of String, TreeListNode)
            Dim satirlar As New List(Of DataRow)
            Dim anahtarlar As New HashSet(Of String)
            For Each r As DataRow In t.Rows
                If r.RowState = DataRowState.Deleted Then Continue For
                satirlar.Add(r)
                If anahtar IsNot Nothing Then anahtarlar.Add(Convert.ToString(r(anahtar)))
            Next
            BeginUpdate()
            Try
                ' Parents first: a row is placed once its parent is placed, roots whenever they come.
                Dim kalan = satirlar
                Do
                    Dim sonraki As New List(Of DataRow)
                    For Each r In kalan
                        Dim ustAnahtar As String = If(ust Is Nothing, "", Convert.ToString(r(ust)))
                        Dim ustDugum As TreeListNode = Nothing
                        Dim ustVar As Boolean = ustAnahtar <> "" AndAlso anahtarlar.Contains(ustAnahtar) AndAlso (anahtar Is Nothing OrElse Convert.ToString(r(anahtar)) <> ustAnahtar)
                        If ustVar AndAlso Not dugumler.TryGetValue(ustAnahtar, ustDugum) Then sonraki.Add(r) : Continue For
                        Dim hedef As TreeListNodes = If(ustDugum Is Nothing, _nodes, ustDugum.Nodes)
                        Dim d = hedef.Ekle(r)
                        If anahtar IsNot Nothing Then dugumler(Convert.ToString(r(anahtar))) = d
                    Next
                    If sonraki.Count = 0 OrElse sonraki.Count = kalan.Count Then
                        For Each r In sonraki
                            _nodes.Ekle(r)
                        Next
                        Exit Do
                    End If
                    kalan = sonraki
                Loop
            Finally
                EndUpdate()
            End Try
        End Sub

        ''' <summary>The text a node shows: its visible columns' values.</summary>
        Friend Function DugumYazisi(d As TreeListNode) As String
            ' All visible column values go into one text line, three spaces apart. DevExpress
            ' draws each column in its own cell under a header.
            Dim parcalar As New List(Of String)
            For Each k In _columns
                If k.Visible Then parcalar.Add(Convert.ToString(d.GetValue(k.FieldName)))
            Next
            Return String.Join("   ", parcalar)
        End Function

        Protected Overrides Sub OnDrawNode(e As DrawTreeNodeEventArgs)
            Dim d = TryCast(e.Node.Tag, TreeListNode)
            If d Is Nothing OrElse e.Bounds.IsEmpty Then e.DrawDefault = True : MyBase.OnDrawNode(e) : Return
            Dim a As New AppearanceObject
            If Appearance.Row.Options.UseForeColor Then a.ForeColor = Appearance.Row.ForeColor
            Dim ilk = _columns.FirstOrDefault(Function(k) k.Visible)
            ' NodeCellStyle is raised once per node, with only the first visible column, so a
            ' handler cannot style the other columns apart; DevExpress raises it for every cell.
            RaiseEvent NodeCellStyle(Me, New GetCustomNodeCellStyleEventArgs(d, ilk, a))
            Dim secili As Boolean = (e.State And TreeNodeStates.Selected) <> 0
            Dim temel As Font = If(Appearance.Row.Options.UseFont, Appearance.Row.Font, Font)
            Dim f As Font = a.CizimFontu(temel)
            Dim renk As Color = If(a.ForeColor.IsEmpty, ForeColor, a.ForeColor)
            If secili AndAlso Appearance.FocusedRow.Options.UseForeColor Then renk = Appearance.FocusedRow.ForeColor
            Dim zemin As Color = If(secili, SystemColors.Highlight, If(a.BackColor.IsEmpty, BackColor, a.BackColor))
            If secili AndAlso Not Appearance.FocusedRow.Options.UseForeColor Then renk = SystemColors.HighlightText
            Dim boyut = TextRenderer.MeasureText(e.Node.Text, f)
            Dim r As New Rectangle(e.Bounds.X, e.Bounds.Y, Math.Max(e.Bounds.Width, boyut.Width), e.Bounds.Height)
            Using b As New SolidBrush(zemin)
                e.Graphics.FillRectangle(b, r)
            End Using
            TextRenderer.DrawText(e.Graphics, e.Node.Text, f, r, renk, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            If f IsNot temel Then f.Dispose()
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            If Appearance.Row.FontSet Then Font = Appearance.Row.Font
            If Appearance.Row.Options.UseForeColor Then ForeColor = Appearance.Row.ForeColor
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraTreeList.Columns

    Public Class TreeListColumn
        Public Property FieldName As String = ""
        Public Property Caption As String = ""
        Public Property Name As String = ""
        Public Property Visible As Boolean = True
    End Class

    Public Class TreeListColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of TreeListColumn)
    End Class

End Namespace

Namespace DevExpress.XtraTreeList.Nodes

    ''' <summary>A node of the tree list: one data row, its child nodes, its values by column name.</summary>
    Public Class TreeListNode
        Friend ReadOnly TreeNode As TreeNode
        Friend ReadOnly Satir As DataRow
        Private ReadOnly _liste As TreeList
        Private ReadOnly _nodes As TreeListNodes

        Friend Sub New(liste As TreeList, satir As DataRow, parent As TreeListNode)
            _liste = liste
            Me.Satir = satir
            TreeNode = New TreeNode With {.Tag = Me}
            _nodes = New TreeListNodes(liste, Me, TreeNode.Nodes)
        End Sub

        Public ReadOnly Property Nodes As TreeListNodes
            Get
                Return _nodes
            End Get
        End Property
        Public Property Expanded As Boolean
            Get
                Return TreeNode.IsExpanded
            End Get
            Set(value As Boolean)
                If value Then TreeNode.Expand() Else TreeNode.Collapse()
            End Set
        End Property

        Public Function GetValue(columnName As Object) As Object
            If Satir Is Nothing Then Return Nothing
            Dim ad = If(TypeOf columnName Is Columns.TreeListColumn, DirectCast(columnName, Columns.TreeListColumn).FieldName, Convert.ToString(columnName))
            If Not Satir.Table.Columns.Contains(ad) Then Return Nothing
            Return Satir(ad)
        End Function

        Public Sub SetValue(columnName As Object, value As Object)
            Dim ad = If(TypeOf columnName Is Columns.TreeListColumn, DirectCast(columnName, Columns.TreeListColumn).FieldName, Convert.ToString(columnName))
            Satir(ad) = If(value, DBNull.Value)
            Yenile()
        End Sub

        Default Public Property Item(columnName As Object) As Object
            Get
                Return GetValue(columnName)
            End Get
            Set(value As Object)
                SetValue(columnName, value)
            End Set
        End Property

        Friend Sub Yenile()
            TreeNode.Text = _liste.DugumYazisi(Me)
        End Sub
    End Class

    Public Class TreeListNodes
        Implements IEnumerable(Of TreeListNode)

        Private ReadOnly _liste As TreeList
        Private ReadOnly _ust As TreeListNode
        Private ReadOnly _agac As TreeNodeCollection
        Private ReadOnly _dugumler As New List(Of TreeListNode)

        Friend Sub New(liste As TreeList, ust As TreeListNode, agac As TreeNodeCollection)
            _liste = liste
            _ust = ust
            _agac = agac
        End Sub

        Friend Function Ekle(satir As DataRow) As TreeListNode
            Dim d As New TreeListNode(_liste, satir, _ust)
            _dugumler.Add(d)
            _agac.Add(d.TreeNode)
            d.Yenile()
            Return d
        End Function

        Friend Sub Clear()
            _dugumler.Clear()
            _agac.Clear()
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As TreeListNode
            Get
                Return _dugumler(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _dugumler.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of TreeListNode) Implements IEnumerable(Of TreeListNode).GetEnumerator
            Return _dugumler.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _dugumler.GetEnumerator()
        End Function
    End Class

End Namespace
