' Stands in for DevExpress (DevExpress.XtraTab): a tab control on the Windows Forms TabControl whose
' pages can be hidden (PageVisible) and which raises SelectedPageChanged with the old and new page.
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel

Namespace DevExpress.XtraTab

    Public Enum TabHeaderLocation
        Top = 0
        Bottom = 1
        Left = 2
        Right = 3
    End Enum

    Public Enum TabOrientation
        [Default] = 0
        Horizontal = 1
        Vertical = 2
    End Enum

    Public Interface IXtraTabPage
        ReadOnly Property Text As String
        Property PageVisible As Boolean
    End Interface

    ''' <summary>Appearance of a page: PageClient colours the page body.</summary>
    Public Class PageAppearance
        Public ReadOnly Property PageClient As New AppearanceObject
        ''' <summary>
        ''' Nothing in this stub reads Header, so its settings never reach the tab header, which
        ''' DevExpress paints from this appearance.
        ''' </summary>
        Public ReadOnly Property Header As New AppearanceObject
    End Class

    ''' <summary>A page of an XtraTabControl; a hidden page leaves the tab strip and comes back in its place.</summary>
    Public Class XtraTabPage
        Inherits TabPage
        Implements IXtraTabPage

        Private _visible As Boolean = True
        Private ReadOnly _appearance As New PageAppearance
        Friend Sahip As XtraTabControl

        Public Sub New()
            UseVisualStyleBackColor = True
            AddHandler _appearance.PageClient.Changed, Sub()
                                                           If _appearance.PageClient.Options.UseBackColor Then
                                                               UseVisualStyleBackColor = False
                                                               BackColor = _appearance.PageClient.BackColor
                                                           End If
                                                       End Sub
        End Sub

        Public ReadOnly Property Appearance As PageAppearance
            Get
                Return _appearance
            End Get
        End Property

        Private ReadOnly Property IText As String Implements IXtraTabPage.Text
            Get
                Return Text
            End Get
        End Property

        Public Property PageVisible As Boolean Implements IXtraTabPage.PageVisible
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                If _visible = value Then Return
                _visible = value
                If Sahip IsNot Nothing Then Sahip.SekmeleriDiz()
            End Set
        End Property

    End Class

    ''' <summary>All pages of a control, the hidden ones included, in their order.</summary>
    Public Class XtraTabPageCollection
        Implements IEnumerable(Of XtraTabPage)

        Private ReadOnly _sahip As XtraTabControl
        Private ReadOnly _liste As New List(Of XtraTabPage)

        Friend Sub New(sahip As XtraTabControl)
            _sahip = sahip
        End Sub

        Friend ReadOnly Property Liste As List(Of XtraTabPage)
            Get
                Return _liste
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As XtraTabPage
            Get
                Return _liste(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _liste.Count
            End Get
        End Property

        Public Function Add(page As XtraTabPage) As XtraTabPage
            Insert(_liste.Count, page)
            Return page
        End Function

        Public Function Add(text As String) As XtraTabPage
            Dim p As New XtraTabPage With {.Text = text}
            Return Add(p)
        End Function

        Public Sub AddRange(pages As XtraTabPage())
            For Each p In pages
                If Not _liste.Contains(p) Then p.Sahip = _sahip : _liste.Add(p)
            Next
            _sahip.SekmeleriDiz()
        End Sub

        Public Sub Insert(index As Integer, page As XtraTabPage)
            If _liste.Contains(page) Then Return
            page.Sahip = _sahip
            _liste.Insert(index, page)
            _sahip.SekmeleriDiz()
        End Sub

        Public Sub Remove(page As XtraTabPage)
            If _liste.Remove(page) Then
                page.Sahip = Nothing
                _sahip.SekmeleriDiz()
            End If
        End Sub

        Public Sub RemoveAt(index As Integer)
            Remove(_liste(index))
        End Sub

        Public Sub Clear()
            For Each p In _liste
                p.Sahip = Nothing
            Next
            _liste.Clear()
            _sahip.SekmeleriDiz()
        End Sub

        Public Function IndexOf(page As XtraTabPage) As Integer
            Return _liste.IndexOf(page)
        End Function

        Public Function Contains(page As XtraTabPage) As Boolean
            Return _liste.Contains(page)
        End Function

        Public Function GetEnumerator() As IEnumerator(Of XtraTabPage) Implements IEnumerable(Of XtraTabPage).GetEnumerator
            Return _liste.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _liste.GetEnumerator()
        End Function
    End Class

    Public Class TabPageChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PrevPage As XtraTabPage
        Public ReadOnly Property Page As XtraTabPage
        Public Sub New(prevPage As XtraTabPage, page As XtraTabPage)
            Me.PrevPage = prevPage
            Me.Page = page
        End Sub
    End Class

    Public Delegate Sub TabPageChangedEventHandler(sender As Object, e As TabPageChangedEventArgs)

    ''' <summary>A tab control: its Selecting (cancellable) and SelectedPageChanged events come as the user or code switches pages.</summary>
    Public Class XtraTabControl
        Inherits TabControl
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly _sayfalar As XtraTabPageCollection
        Private _diziliyor As Boolean
        Private _onceki As XtraTabPage
        Private _headerLocation As TabHeaderLocation
        Private _showTabHeader As DefaultBoolean = DefaultBoolean.Default
        Private _eskiBoyut As Size
        Private _baslatiliyor As Boolean

        Public Event SelectedPageChanged As TabPageChangedEventHandler

        Public Sub New()
            _sayfalar = New XtraTabPageCollection(Me)
        End Sub

        Public Shadows ReadOnly Property TabPages As XtraTabPageCollection
            Get
                Return _sayfalar
            End Get
        End Property

        ''' <summary>
        ''' The control never reads LookAndFeel here, so skin and style settings change nothing,
        ''' unlike DevExpress, which paints the control by them.
        ''' </summary>
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        ''' <summary>
        ''' HeaderOrientation is only stored in this stub: headers are drawn the Windows Forms way
        ''' whatever the value, while DevExpress turns the header text for Vertical.
        ''' </summary>
        Public Property HeaderOrientation As TabOrientation

        Public Property HeaderLocation As TabHeaderLocation
            Get
                Return _headerLocation
            End Get
            Set(value As TabHeaderLocation)
                _headerLocation = value
                Select Case value
                    Case TabHeaderLocation.Top : Alignment = TabAlignment.Top
                    Case TabHeaderLocation.Bottom : Alignment = TabAlignment.Bottom
                    Case TabHeaderLocation.Left : Alignment = TabAlignment.Left
                    Case TabHeaderLocation.Right : Alignment = TabAlignment.Right
                End Select
            End Set
        End Property

        ''' <summary>False hides the tab strip: pages then switch only from code.</summary>
        Public Property ShowTabHeader As DefaultBoolean
            Get
                Return _showTabHeader
            End Get
            Set(value As DefaultBoolean)
                If value = _showTabHeader Then Return
                If value = DefaultBoolean.False Then
                    _eskiBoyut = ItemSize
                    Appearance = TabAppearance.FlatButtons
                    ItemSize = New Size(0, 1)
                    SizeMode = TabSizeMode.Fixed
                ElseIf _showTabHeader = DefaultBoolean.False Then
                    Appearance = TabAppearance.Normal
                    SizeMode = TabSizeMode.Normal
                    If Not _eskiBoyut.IsEmpty Then ItemSize = _eskiBoyut
                End If
                _showTabHeader = value
            End Set
        End Property

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                If value Is Nothing Then Return
                If Not MyBase.TabPages.Contains(value) Then Return
                SelectedTab = value
            End Set
        End Property

        ''' <summary>Index of the selected page among all pages, hidden ones included.</summary>
        Public Property SelectedTabPageIndex As Integer
            Get
                Return _sayfalar.IndexOf(SelectedTabPage)
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < _sayfalar.Count Then SelectedTabPage = _sayfalar(value)
            End Set
        End Property

        ''' <summary>Puts the visible pages on the tab strip in their order, keeping the selection where it can.</summary>
        Friend Sub SekmeleriDiz()
            Dim secili As TabPage = SelectedTab
            _diziliyor = True
            Try
                Dim gorunen = _sayfalar.Liste.Where(Function(p) p.PageVisible).ToList()
                Dim ayni As Boolean = (MyBase.TabPages.Count = gorunen.Count)
                If ayni Then
                    For i = 0 To gorunen.Count - 1
                        If MyBase.TabPages(i) IsNot gorunen(i) Then ayni = False : Exit For
                    Next
                End If
                If Not ayni Then
                    SuspendLayout()
                    MyBase.TabPages.Clear()
                    MyBase.TabPages.AddRange(gorunen.ToArray())
                    If secili IsNot Nothing AndAlso MyBase.TabPages.Contains(secili) Then SelectedTab = secili
                    ResumeLayout()
                End If
            Finally
                _diziliyor = False
            End Try
            SecimiBildir()
        End Sub

        Protected Overrides Sub OnSelecting(e As TabControlCancelEventArgs)
            If _diziliyor OrElse _baslatiliyor Then Return
            MyBase.OnSelecting(e)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            If _diziliyor Then Return
            MyBase.OnSelectedIndexChanged(e)
            SecimiBildir()
        End Sub

        Private Sub SecimiBildir()
            Dim simdiki As XtraTabPage = SelectedTabPage
            If simdiki Is _onceki Then Return
            If _baslatiliyor Then _onceki = simdiki : Return
            Dim onceki As XtraTabPage = _onceki
            _onceki = simdiki
            OnSelectedPageChanged(New TabPageChangedEventArgs(onceki, simdiki))
        End Sub

        Protected Overridable Sub OnSelectedPageChanged(e As TabPageChangedEventArgs)
            RaiseEvent SelectedPageChanged(Me, e)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            _baslatiliyor = True
        End Sub

        ''' <summary>Ends the designer's setup: the page selected then counts as the first, without an event.</summary>
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            _baslatiliyor = False
            _onceki = SelectedTabPage
        End Sub
    End Class

End Namespace
