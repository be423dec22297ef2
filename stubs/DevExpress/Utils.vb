' Stands in for DevExpress (DevExpress.Utils, DevExpress.LookAndFeel): appearance and look-and-feel
' settings, kept and applied only as far as Windows Forms can.
Imports System.ComponentModel

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True] = 0
        [False] = 1
        [Default] = 2
    End Enum

    Public Enum HorzAlignment
        [Default] = 0
        Near = 1
        Center = 2
        Far = 3
    End Enum

    Public Enum VertAlignment
        [Default] = 0
        Top = 1
        Center = 2
        Bottom = 3
    End Enum

    Public Enum WordWrap
        [Default] = 0
        Wrap = 1
        NoWrap = 2
    End Enum

    ''' <summary>Which values of an appearance are in force.</summary>
    Public Class AppearanceOptions
        Friend Sahip As AppearanceObject
        Private _font, _fore, _back, _text As Boolean
        Public Property UseFont As Boolean
            Get
                Return _font
            End Get
            Set(value As Boolean)
                _font = value : Degisti()
            End Set
        End Property
        Public Property UseForeColor As Boolean
            Get
                Return _fore
            End Get
            Set(value As Boolean)
                _fore = value : Degisti()
            End Set
        End Property
        Public Property UseBackColor As Boolean
            Get
                Return _back
            End Get
            Set(value As Boolean)
                _back = value : Degisti()
            End Set
        End Property
        Public Property UseTextOptions As Boolean
            Get
                Return _text
            End Get
            Set(value As Boolean)
                _text = value : Degisti()
            End Set
        End Property
        Private Sub Degisti()
            If Sahip IsNot Nothing Then Sahip.Degisti()
        End Sub
    End Class

    ''' <summary>Text placement of an appearance.</summary>
    Public Class TextOptions
        Friend Sahip As AppearanceObject
        Private _wrap As WordWrap, _h As HorzAlignment, _v As VertAlignment
        Public Property WordWrap As WordWrap
            Get
                Return _wrap
            End Get
            Set(value As WordWrap)
                _wrap = value : If Sahip IsNot Nothing Then Sahip.Degisti()
            End Set
        End Property
        Public Property HAlignment As HorzAlignment
            Get
                Return _h
            End Get
            Set(value As HorzAlignment)
                _h = value : If Sahip IsNot Nothing Then Sahip.Degisti()
            End Set
        End Property
        Public Property VAlignment As VertAlignment
            Get
                Return _v
            End Get
            Set(value As VertAlignment)
                _v = value : If Sahip IsNot Nothing Then Sahip.Degisti()
            End Set
        End Property

        ''' <summary>The ContentAlignment that these alignments give.</summary>
        Public Function Hizalama(varsayilan As ContentAlignment) As ContentAlignment
            Dim h As Integer, v As Integer
            Select Case varsayilan
                Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, ContentAlignment.BottomLeft : h = 0
                Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter : h = 1
                Case Else : h = 2
            End Select
            Select Case varsayilan
                Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight : v = 0
                Case ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight : v = 1
                Case Else : v = 2
            End Select
            Select Case _h
                Case HorzAlignment.Near : h = 0
                Case HorzAlignment.Center : h = 1
                Case HorzAlignment.Far : h = 2
            End Select
            Select Case _v
                Case VertAlignment.Top : v = 0
                Case VertAlignment.Center : v = 1
                Case VertAlignment.Bottom : v = 2
            End Select
            Dim tablo As ContentAlignment(,) = {
                {ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight},
                {ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight},
                {ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight}}
            Return tablo(v, h)
        End Function
    End Class

    ''' <summary>Font and colours of a part of a control; Changed tells its owner to apply them.</summary>
    Public Class AppearanceObject
        Private _font As Font, _fore As Color = Color.Empty, _back As Color = Color.Empty
        Private _delta As FontStyle
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
        Public Event Changed As EventHandler

        Public Sub New()
            Options.Sahip = Me
            TextOptions.Sahip = Me
        End Sub

        Friend Sub Degisti()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Property Font As Font
            Get
                If _font Is Nothing Then Return Control.DefaultFont
                Return _font
            End Get
            Set(value As Font)
                _font = value : Options.UseFont = value IsNot Nothing
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return _fore
            End Get
            Set(value As Color)
                _fore = value : Options.UseForeColor = Not value.IsEmpty
            End Set
        End Property
        Public Property BackColor As Color
            Get
                Return _back
            End Get
            Set(value As Color)
                _back = value : Options.UseBackColor = Not value.IsEmpty
            End Set
        End Property
        ''' <summary>Style added to the font that is drawn.</summary>
        Public Property FontStyleDelta As FontStyle
            Get
                Return _delta
            End Get
            Set(value As FontStyle)
                _delta = value : Degisti()
            End Set
        End Property

        Friend ReadOnly Property FontSet As Boolean
            Get
                Return _font IsNot Nothing AndAlso Options.UseFont
            End Get
        End Property

        ''' <summary>Font drawn for a base font: the set font (if used) with FontStyleDelta added.</summary>
        Public Function CizimFontu(temel As Font) As Font
            Dim f As Font = If(FontSet, _font, temel)
            If _delta <> FontStyle.Regular AndAlso f IsNot Nothing Then f = New Font(f, f.Style Or _delta)
            Return f
        End Function

        ''' <summary>Applies font and colours that are in use to a control.</summary>
        Public Sub Uygula(c As Control)
            ' FontStyleDelta is not applied here, so a control styled through this method keeps
            ' its font's plain style, while DevExpress draws the control's text with the delta
            ' added; in this stub only CizimFontu adds it.
            If c Is Nothing Then Return
            If FontSet Then c.Font = _font
            If Options.UseForeColor AndAlso Not _fore.IsEmpty Then c.ForeColor = _fore
            If Options.UseBackColor AndAlso Not _back.IsEmpty Then c.BackColor = _back
        End Sub
    End Class

End Namespace

Namespace DevExpress.LookAndFeel

    ''' <summary>Skin settings of a control; kept, Windows Forms draws the control its own way.</summary>
    Public Class UserLookAndFeel
        Public Property SkinName As String = "DevExpress Style"
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class

End Namespace
