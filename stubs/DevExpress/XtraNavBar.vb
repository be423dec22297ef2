' Stands in for DevExpress (DevExpress.XtraNavBar): a navigation bar drawn on a Windows Forms control,
' listing its groups and each expanded group's item links; clicking a link raises its LinkClicked.
Imports DevExpress.LookAndFeel

Namespace DevExpress.XtraNavBar

    ''' <summary>An entry of the bar; it shows through the links that groups hold.</summary>
    Public Class NavBarItem
        Inherits System.ComponentModel.Component
        Public Property Name As String = ""
        Public Property Caption As String = ""
        Public Event LinkClicked As NavBarLinkEventHandler
        Public Sub New()
        End Sub
        Public Sub New(caption As String)
            Me.Caption = caption
        End Sub
        Friend Sub Tiklandi(link As NavBarItemLink)
            RaiseEvent LinkClicked(Me, New NavBarLinkEventArgs(link))
        End Sub
    End Class

    ''' <summary>An item as listed in a group.</summary>
    Public Class NavBarItemLink
        Public ReadOnly Property Item As NavBarItem
        Public ReadOnly Property Group As NavBarGroup
        Friend Sub New(item As NavBarItem, group As NavBarGroup)
            Me.Item = item
            Me.Group = group
        End Sub
        Public ReadOnly Property Caption As String
            Get
                Return Item.Caption
            End Get
        End Property
        Public ReadOnly Property ItemName As String
            Get
                Return Item.Name
            End Get
        End Property
    End Class

    Public Class NavBarItemLinkCollection
        Implements IEnumerable(Of NavBarItemLink)
        Private ReadOnly _grup As NavBarGroup
        Private ReadOnly _liste As New List(Of NavBarItemLink)
        Friend Sub New(grup As NavBarGroup)
            _grup = grup
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As NavBarItemLink
            Get
                Return _liste(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _liste.Count
            End Get
        End Property
        Public Function Add(item As NavBarItem) As NavBarItemLink
            Dim l As New NavBarItemLink(item, _grup)
            _liste.Add(l)
            If _grup.NavBar IsNot Nothing Then _grup.NavBar.OgeEkle(item) : _grup.NavBar.Yenile()
            Return l
        End Function
        Public Sub Remove(link As NavBarItemLink)
            _liste.Remove(link)
            If _grup.NavBar IsNot Nothing Then _grup.NavBar.Yenile()
        End Sub
        Friend Sub OgeyiCikar(item As NavBarItem)
            _liste.RemoveAll(Function(l) l.Item Is item)
        End Sub
        Public Sub Clear()
            _liste.Clear()
            If _grup.NavBar IsNot Nothing Then _grup.NavBar.Yenile()
        End Sub
        Public Function GetEnumerator() As IEnumerator(Of NavBarItemLink) Implements IEnumerable(Of NavBarItemLink).GetEnumerator
            Return _liste.GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _liste.GetEnumerator()
        End Function
    End Class

    ''' <summary>A group of the bar: a caption bar, and when expanded, its links beneath it.</summary>
    Public Class NavBarGroup
        Inherits System.ComponentModel.Component
        Private _caption As String = ""
        Private _expanded As Boolean
        Private _largeImageIndex As Integer = -1
        Public Property Name As String = ""
        Friend NavBar As NavBarControl
        Public ReadOnly Property ItemLinks As NavBarItemLinkCollection

        Public Sub New()
            ItemLinks = New NavBarItemLinkCollection(Me)
        End Sub
        Public Sub New(caption As String)
            Me.New()
            _caption = caption
        End Sub

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                If NavBar IsNot Nothing Then NavBar.Yenile()
            End Set
        End Property

        Public Property LargeImageIndex As Integer
            Get
                Return _largeImageIndex
            End Get
            Set(value As Integer)
                _largeImageIndex = value
                If NavBar IsNot Nothing Then NavBar.Yenile()
            End Set
        End Property

        ''' <summary>Expanding or collapsing raises the bar's GroupExpanded or GroupCollapsed.</summary>
        Public Property Expanded As Boolean
            Get
                Return _expanded
            End Get
            Set(value As Boolean)
                If value = _expanded Then Return
                _expanded = value
                If NavBar IsNot Nothing Then NavBar.GrupDegisti(Me)
            End Set
        End Property
    End Class

    Public Class NavGroupCollection
        Implements IEnumerable(Of NavBarGroup)
        Private ReadOnly _bar As NavBarControl
        Private ReadOnly _liste As New List(Of NavBarGroup)
        Friend Sub New(bar As NavBarControl)
            _bar = bar
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As NavBarGroup
            Get
                Return _liste(index)
            End Get
        End Property
        ''' <summary>The group with this name (or, failing that, this caption); Nothing if none.</summary>
        Default Public ReadOnly Property Item(name As String) As NavBarGroup
            Get
                Dim g = _liste.FirstOrDefault(Function(x) x.Name = name)
                If g Is Nothing Then g = _liste.FirstOrDefault(Function(x) x.Caption = name)
                Return g
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _liste.Count
            End Get
        End Property
        Public Function Add(group As NavBarGroup) As NavBarGroup
            group.NavBar = _bar
            _liste.Add(group)
            For Each l In group.ItemLinks
                _bar.OgeEkle(l.Item)
            Next
            _bar.Yenile()
            Return group
        End Function
        Public Function Add() As NavBarGroup
            Return Add(New NavBarGroup)
        End Function
        Public Sub Remove(group As NavBarGroup)
            If group Is Nothing Then Throw New ArgumentNullException(NameOf(group))
            If _liste.Remove(group) Then group.NavBar = Nothing : _bar.Yenile()
        End Sub
        Public Sub Clear()
            For Each g In _liste
                g.NavBar = Nothing
            Next
            _liste.Clear()
            _bar.Yenile()
        End Sub
        Public Function IndexOf(group As NavBarGroup) As Integer
            Return _liste.IndexOf(group)
        End Function
        Public Function GetEnumerator() As IEnumerator(Of NavBarGroup) Implements IEnumerable(Of NavBarGroup).GetEnumerator
            Return _liste.GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _liste.GetEnumerator()
        End Function
    End Class

    Public Class NavItemCollection
        Implements IEnumerable(Of NavBarItem)
        Private ReadOnly _bar As NavBarControl
        Private ReadOnly _liste As New List(Of NavBarItem)
        Friend Sub New(bar As NavBarControl)
            _bar = bar
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As NavBarItem
            Get
                Return _liste(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _liste.Count
            End Get
        End Property
        Public Function Add(item As NavBarItem) As NavBarItem
            If Not _liste.Contains(item) Then _liste.Add(item)
            Return item
        End Function
        ''' <summary>Removes the item and every link to it.</summary>
        Public Sub Remove(item As NavBarItem)
            _liste.Remove(item)
            For Each g In _bar.Groups
                g.ItemLinks.OgeyiCikar(item)
            Next
            _bar.Yenile()
        End Sub
        Public Function GetEnumerator() As IEnumerator(Of NavBarItem) Implements IEnumerable(Of NavBarItem).GetEnumerator
            Return _liste.GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _liste.GetEnumerator()
        End Function
    End Class

    Public Class NavBarGroupEventArgs
        Inherits EventArgs
        Public ReadOnly Property Group As NavBarGroup
        Public Sub New(group As NavBarGroup)
            Me.Group = group
        End Sub
    End Class
    Public Delegate Sub NavBarGroupEventHandler(sender As Object, e As NavBarGroupEventArgs)

    Public Class NavBarLinkEventArgs
        Inherits EventArgs
        Public ReadOnly Property Link As NavBarItemLink
        Public Sub New(link As NavBarItemLink)
            Me.Link = link
        End Sub
    End Class
    Public Delegate Sub NavBarLinkEventHandler(sender As Object, e As NavBarLinkEventArgs)

    ''' <summary>What lies under a point of the bar.</summary>
    Public Class NavBarHitInfo
        Public Property Group As NavBarGroup
        Public Property Link As NavBarItemLink
        Public Property InGroupCaption As Boolean
        Public Property InGroupButton As Boolean
        Public ReadOnly Property InLink As Boolean
            Get
                Return Link IsNot Nothing
            End Get
        End Property
    End Class

    Public Class OptionsNavPane
        Public Property ExpandedWidth As Integer = 200
    End Class

    ''' <summary>The bar: group captions one under another, each expanded group's links beneath its caption.</summary>
    Public Class NavBarControl
        Inherits ScrollableControl
        Implements System.ComponentModel.ISupportInitialize

        Private Const BaslikYuk As Integer = 26
        Private Const SatirYuk As Integer = 22
        Private Const DugmeGen As Integer = 22
        Private _guncelleme As Integer
        Private _uzerindeki As NavBarItemLink

        Public ReadOnly Property Groups As NavGroupCollection
        Public ReadOnly Property Items As NavItemCollection
        ''' <summary>
        ''' This stub keeps the look-and-feel object but never reads it when painting, which always
        ''' uses fixed system colors; DevExpress paints the bar with the skin or style this object
        ''' selects.
        ''' </summary>
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        ''' <summary>
        ''' The stub never reads these options, including ExpandedWidth, and its only layout is the
        ''' stacked list of captions and links; in DevExpress they govern the navigation-pane view.
        ''' </summary>
        Public ReadOnly Property OptionsNavPane As New OptionsNavPane
        Public Property LargeImages As Object
        Public Property ActiveGroup As NavBarGroup

        Public Event GroupExpanded As NavBarGroupEventHandler
        Public Event GroupCollapsed As NavBarGroupEventHandler
        Public Event LinkClicked As NavBarLinkEventHandler

        Public Sub New()
            Groups = New NavGroupCollection(Me)
            Items = New NavItemCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = SystemColors.Window
            AutoScroll = True
        End Sub

        Public Sub BeginUpdate()
            _guncelleme += 1
        End Sub

        Public Sub EndUpdate()
            If _guncelleme > 0 Then _guncelleme -= 1
            Yenile()
        End Sub

        Friend Sub OgeEkle(item As NavBarItem)
            Items.Add(item)
        End Sub

        Friend Sub Yenile()
            If _guncelleme > 0 Then Return
            AutoScrollMinSize = New Size(0, Satirlar().Sum(Function(s) s.Item2.Height))
            Invalidate()
        End Sub

        Friend Sub GrupDegisti(g As NavBarGroup)
            Yenile()
            If g.Expanded Then
                RaiseEvent GroupExpanded(Me, New NavBarGroupEventArgs(g))
            Else
                RaiseEvent GroupCollapsed(Me, New NavBarGroupEventArgs(g))
            End If
        End Sub

        ''' <summary>The rows drawn, top down: a group caption (link Nothing) or a link, with its rectangle.</summary>
        Private Function Satirlar() As List(Of Tuple(Of Object, Rectangle))
            Dim l As New List(Of Tuple(Of Object, Rectangle))
            Dim y As Integer = AutoScrollPosition.Y
            Dim w As Integer = ClientSize.Width
            For Each g In Groups
                l.Add(Tuple.Create(CObj(g), New Rectangle(0, y, w, BaslikYuk)))
                y += BaslikYuk
                If g.Expanded Then
                    For Each k In g.ItemLinks
                        l.Add(Tuple.Create(CObj(k), New Rectangle(0, y, w, SatirYuk)))
                        y += SatirYuk
                    Next
                End If
            Next
            Return l
        End Function

        Public Function CalcHitInfo(pt As Point) As NavBarHitInfo
            Dim h As New NavBarHitInfo
            For Each s In Satirlar()
                If s.Item2.Contains(pt) Then
                    Dim g = TryCast(s.Item1, NavBarGroup)
                    If g IsNot Nothing Then
                        h.Group = g
                        h.InGroupCaption = True
                        h.InGroupButton = pt.X >= s.Item2.Right - DugmeGen
                    Else
                        h.Link = DirectCast(s.Item1, NavBarItemLink)
                        h.Group = h.Link.Group
                    End If
                    Exit For
                End If
            Next
            Return h
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left Then Return
            Dim h = CalcHitInfo(e.Location)
            ' In the stub, a group toggles only when the click lands in the 22-pixel strip at the
            ' right end of its caption, and a click elsewhere on the caption does nothing; in the
            ' DevExpress explorer-bar view, a click anywhere on a group caption expands or
            ' collapses it.
            If h.InGroupButton Then
                h.Group.Expanded = Not h.Group.Expanded
            ElseIf h.InLink Then
                ActiveGroup = h.Group
                h.Link.Item.Tiklandi(h.Link)
                RaiseEvent LinkClicked(Me, New NavBarLinkEventArgs(h.Link))
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim l = CalcHitInfo(e.Location).Link
            If l IsNot _uzerindeki Then
                _uzerindeki = l
                Cursor = If(l Is Nothing, Cursors.Default, Cursors.Hand)
                Invalidate()
            End If
        End Sub

        Private Function Resim(liste As Object, index As Integer) As Image
            Dim il = TryCast(liste, ImageList)
            ' The stub draws an image only when LargeImages is a Windows Forms ImageList; any
            ' other object, such as the DevExpress image collection that the real control also
            ' accepts, gives no image here.
            If il Is Nothing OrElse index < 0 OrElse index >= il.Images.Count Then Return Nothing
            Return il.Images(index)
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim gr = e.Graphics
            Using baslikFont As New Font(Font, FontStyle.Bold)
                For Each s In Satirlar()
                    Dim r = s.Item2
                    Dim g = TryCast(s.Item1, NavBarGroup)
                    If g IsNot Nothing Then
                        Using b As New Drawing2D.LinearGradientBrush(r, SystemColors.ControlLightLight, SystemColors.Control, 90.0F)
                            gr.FillRectangle(b, r)
                        End Using
                        gr.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1)
                        Dim x As Integer = 6
                        Dim img = Resim(LargeImages, g.LargeImageIndex)
                        If img IsNot Nothing Then gr.DrawImage(img, New Rectangle(4, r.Y + 3, 20, 20)) : x = 28
                        TextRenderer.DrawText(gr, g.Caption, baslikFont, New Rectangle(x, r.Y, r.Width - x - DugmeGen, r.Height), SystemColors.ControlText, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                        TextRenderer.DrawText(gr, If(g.Expanded, "▲", "▼"), Font, New Rectangle(r.Right - DugmeGen, r.Y, DugmeGen, r.Height), SystemColors.ControlText, TextFormatFlags.VerticalCenter Or TextFormatFlags.HorizontalCenter)
                    Else
                        Dim l = DirectCast(s.Item1, NavBarItemLink)
                        Dim f As Font = If(l Is _uzerindeki, New Font(Font, FontStyle.Underline), Font)
                        TextRenderer.DrawText(gr, l.Caption, f, New Rectangle(18, r.Y, r.Width - 20, r.Height), Color.Navy, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                        If f IsNot Font Then f.Dispose()
                    End If
                Next
            End Using
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            Invalidate()
        End Sub

        ''' <summary>
        ''' Both initialization methods are empty in this stub, so changes made between them are
        ''' neither deferred nor batched; each change refreshes the bar as it happens. DevExpress
        ''' controls hold back layout and painting until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
