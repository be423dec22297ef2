' Stands in for DevExpress (DevExpress.XtraCharts): a chart control that draws its series' points
' plainly with System.Drawing: lines or side-by-side bars over the points' arguments, with a legend.
Imports DevExpress.Utils

Namespace DevExpress.XtraCharts

    ''' <summary>
    ''' Only Bar and Line are offered, whereas the DevExpress ViewType lists many more chart kinds.
    ''' </summary>
    Public Enum ViewType
        Bar = 0
        Line = 1
    End Enum

    ''' <summary>
    ''' Only General and Number are kept from the DevExpress formats.
    ''' </summary>
    Public Enum NumericFormat
        General = 0
        Number = 5
    End Enum

    Public Class NumericOptions
        Public Property Format As NumericFormat = NumericFormat.General
        Public Property Precision As Integer = 2
        ''' <summary>A value as these options write it.</summary>
        Public Function Yaz(deger As Double) As String
            Select Case Format
                Case NumericFormat.Number : Return deger.ToString("N" & Precision)
                Case Else : Return deger.ToString("G")
            End Select
        End Function
    End Class

    Public Class PointOptions
        Public ReadOnly Property ValueNumericOptions As New NumericOptions
    End Class

    ''' <summary>Point labels of a series.</summary>
    Public Class SeriesLabelBase
        Implements System.ComponentModel.ISupportInitialize
        Public Property Visible As Boolean = True
        Public Property TextColor As Color = Color.Empty
        ''' <summary>
        ''' LineVisibility and LineVisible are only stored: OnPaint never draws a line from a label
        ''' to its point, as DevExpress does when label lines are shown.
        ''' </summary>
        Public Property LineVisibility As DefaultBoolean = DefaultBoolean.Default
        Public Property LineVisible As Boolean
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SideBySideBarSeriesLabel
        Inherits SeriesLabelBase
    End Class

    Public Class SeriesPoint
        Public Property Argument As String
        Public Property Values As Double()
        Public Sub New(argument As Object, ParamArray values As Double())
            Me.Argument = Convert.ToString(argument)
            Me.Values = If(values, New Double() {})
        End Sub
        Public ReadOnly Property Deger As Double
            Get
                Return If(Values.Length > 0, Values(0), 0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Only adding and clearing points repaints the chart; removing or replacing a single point
    ''' does not, unlike DevExpress, which redraws on any change to a series' points.
    ''' </summary>
    Public Class SeriesPointCollection
        Inherits System.Collections.ObjectModel.Collection(Of SeriesPoint)
        Friend Sahip As Series
        Protected Overrides Sub InsertItem(index As Integer, item As SeriesPoint)
            MyBase.InsertItem(index, item)
            If Sahip IsNot Nothing Then Sahip.Degisti()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            If Sahip IsNot Nothing Then Sahip.Degisti()
        End Sub
    End Class

    ''' <summary>A named series of points, drawn as its view type says.</summary>
    Public Class Series
        Public Property Name As String = ""
        Public Property View As ViewType = ViewType.Bar
        Public Property Label As SeriesLabelBase = New SideBySideBarSeriesLabel With {.Visible = False}
        Public ReadOnly Property PointOptions As New PointOptions
        Public ReadOnly Property Points As New SeriesPointCollection
        Friend Grafik As ChartControl

        Public Sub New()
            Points.Sahip = Me
        End Sub
        Public Sub New(name As String, viewType As ViewType)
            Me.New()
            Me.Name = name
            View = viewType
        End Sub

        Friend Sub Degisti()
            If Grafik IsNot Nothing Then Grafik.Invalidate()
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits System.Collections.ObjectModel.Collection(Of Series)
        Private ReadOnly _grafik As ChartControl
        Friend Sub New(grafik As ChartControl)
            _grafik = grafik
        End Sub
        Public Sub AddRange(seriler As Series())
            For Each s In seriler
                Add(s)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            item.Grafik = _grafik
            MyBase.InsertItem(index, item)
            _grafik.Invalidate()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Grafik = Nothing
            MyBase.RemoveItem(index)
            _grafik.Invalidate()
        End Sub
        Protected Overrides Sub ClearItems()
            For Each s In Me
                s.Grafik = Nothing
            Next
            MyBase.ClearItems()
            _grafik.Invalidate()
        End Sub
    End Class

    ''' <summary>
    ''' Only Name is kept; the stub always draws its legend at the right edge with every series,
    ''' where DevExpress lets the legend be hidden or placed elsewhere.
    ''' </summary>
    Public Class Legend
        Public Property Name As String = "Default Legend"
    End Class

    ''' <summary>
    ''' The template's Label is never read when drawing, so it has no effect on the series shown.
    ''' </summary>
    Public Class SeriesTemplate
        Public Property Label As SeriesLabelBase = New SideBySideBarSeriesLabel
    End Class

    ''' <summary>The chart: axes, the series' points over their arguments, a legend at the right.</summary>
    Public Class ChartControl
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private Shared ReadOnly Renkler As Color() = {Color.SteelBlue, Color.IndianRed, Color.SeaGreen, Color.DarkOrange,
            Color.MediumPurple, Color.Goldenrod, Color.Teal, Color.SaddleBrown, Color.DeepPink, Color.SlateGray}

        Public ReadOnly Property Series As SeriesCollection
        Public ReadOnly Property Legend As New Legend
        Public ReadOnly Property SeriesTemplate As New SeriesTemplate
        ''' <summary>
        ''' DataSource is stored but never read: points come only from the series' Points, whereas
        ''' DevExpress can bind series to the data source.
        ''' </summary>
        Public Property DataSource As Object

        Public Sub New()
            Series = New SeriesCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.White
        End Sub

        ''' <summary>The designer's list of series: setting it replaces the series.</summary>
        <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
        Public Property SeriesSerializable As Series()
            Get
                Return Series.ToArray()
            End Get
            Set(value As Series())
                Series.Clear()
                If value IsNot Nothing Then Series.AddRange(value)
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim gorunen = Series.ToList()
            ' Arguments in the order they first come.
            Dim argumanlar As New List(Of String)
            For Each s In gorunen
                For Each p In s.Points
                    If Not argumanlar.Contains(p.Argument) Then argumanlar.Add(p.Argument)
                Next
            Next
            Dim legendGen As Integer = 0
            If gorunen.Count > 0 Then
                legendGen = gorunen.Max(Function(s) TextRenderer.MeasureText(s.Name, Font).Width) + 30
            End If
            Dim alan As New Rectangle(60, 10, ClientSize.Width - 80 - legendGen, ClientSize.Height - 40)
            If alan.Width < 10 OrElse alan.Height < 10 Then Return
            Dim enBuyuk As Double = 0, enKucuk As Double = 0
            For Each s In gorunen
                For Each p In s.Points
                    enBuyuk = Math.Max(enBuyuk, p.Deger) : enKucuk = Math.Min(enKucuk, p.Deger)
                Next
            Next
            If enBuyuk = enKucuk Then enBuyuk = enKucuk + 1
            Dim yHesap = Function(v As Double) CSng(alan.Bottom - (v - enKucuk) / (enBuyuk - enKucuk) * alan.Height)
            ' Axes and value lines.
            For i = 0 To 4
                Dim v = enKucuk + (enBuyuk - enKucuk) * i / 4
                Dim y = yHesap(v)
                g.DrawLine(Pens.Gainsboro, alan.Left, y, alan.Right, y)
                TextRenderer.DrawText(g, v.ToString("N0"), Font, New Rectangle(0, CInt(y) - 8, alan.Left - 4, 16), Color.DimGray, TextFormatFlags.Right)
            Next
            g.DrawLine(Pens.Gray, alan.Left, alan.Top, alan.Left, alan.Bottom)
            g.DrawLine(Pens.Gray, alan.Left, yHesap(0), alan.Right, yHesap(0))
            If argumanlar.Count = 0 Then Return
            Dim dilim As Single = CSng(alan.Width / argumanlar.Count)
            For i = 0 To argumanlar.Count - 1
                TextRenderer.DrawText(g, argumanlar(i), Font, New Rectangle(CInt(alan.Left + i * dilim), alan.Bottom + 4, CInt(dilim), 18), Color.DimGray, TextFormatFlags.HorizontalCenter Or TextFormatFlags.EndEllipsis)
            Next
            Dim barlar = gorunen.Where(Function(s) s.View = ViewType.Bar).ToList()
            For si = 0 To gorunen.Count - 1
                Dim s = gorunen(si)
                Dim renk = Renkler(si Mod Renkler.Length)
                Dim noktalar As New List(Of PointF)
                For Each p In s.Points
                    Dim ai = argumanlar.IndexOf(p.Argument)
                    Dim y = yHesap(p.Deger)
                    Dim x As Single
                    If s.View = ViewType.Bar Then
                        Dim bi = barlar.IndexOf(s)
                        Dim bg As Single = dilim * 0.8F / Math.Max(1, barlar.Count)
                        x = alan.Left + ai * dilim + dilim * 0.1F + bi * bg
                        Dim y0 = yHesap(0)
                        Using b As New SolidBrush(renk)
                            g.FillRectangle(b, x, Math.Min(y, y0), bg, Math.Abs(y0 - y))
                        End Using
                        x += bg / 2
                    Else
                        x = alan.Left + ai * dilim + dilim / 2
                    End If
                    noktalar.Add(New PointF(x, y))
                    If s.Label IsNot Nothing AndAlso s.Label.Visible Then
                        Dim yazi = s.PointOptions.ValueNumericOptions.Yaz(p.Deger)
                        Dim lr = If(s.Label.TextColor.IsEmpty, renk, s.Label.TextColor)
                        TextRenderer.DrawText(g, yazi, Font, New Point(CInt(x) - TextRenderer.MeasureText(yazi, Font).Width \ 2, CInt(y) - 16), lr)
                    End If
                Next
                If s.View <> ViewType.Bar Then
                    Using kalem As New Pen(renk, 2)
                        If noktalar.Count > 1 Then g.DrawLines(kalem, noktalar.ToArray())
                        For Each n In noktalar
                            g.FillEllipse(New SolidBrush(renk), n.X - 3, n.Y - 3, 6, 6)
                        Next
                    End Using
                End If
                If legendGen > 0 Then
                    Dim ly = 10 + si * 20
                    Using b As New SolidBrush(renk)
                        g.FillRectangle(b, ClientSize.Width - legendGen, ly + 3, 12, 12)
                    End Using
                    TextRenderer.DrawText(g, s.Name, Font, New Point(ClientSize.Width - legendGen + 16, ly + 2), ForeColor)
                End If
            Next
        End Sub

        ''' <summary>
        ''' BeginInit and EndInit do nothing here, whereas DevExpress holds back chart updates
        ''' between them.
        ''' </summary>
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
