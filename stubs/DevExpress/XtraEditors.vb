' Stands in for DevExpress (DevExpress.XtraEditors): SimpleButton and LabelControl on Windows Forms
' Button and Label, the editor buttons and the repository items that grid columns edit with.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel

Namespace DevExpress.XtraEditors

    ''' <summary>Image settings of a button: the image is the button's own.</summary>
    Public Class SimpleButtonImageOptions
        Private ReadOnly _dugme As SimpleButton
        Friend Sub New(dugme As SimpleButton)
            _dugme = dugme
        End Sub
        Public Property Image As Image
            Get
                Return _dugme.Image
            End Get
            Set(value As Image)
                _dugme.Image = value
            End Set
        End Property
    End Class

    ''' <summary>A push button: clicks, shows its text and image, takes its font and colours from Appearance.</summary>
    Public Class SimpleButton
        Inherits Button

        Private ReadOnly _appearance As New AppearanceObject
        Private ReadOnly _imageOptions As SimpleButtonImageOptions

        Public Sub New()
            _imageOptions = New SimpleButtonImageOptions(Me)
            UseVisualStyleBackColor = True
            AddHandler _appearance.Changed, AddressOf Appearance_Changed
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public ReadOnly Property ImageOptions As SimpleButtonImageOptions
            Get
                Return _imageOptions
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Property ShowToolTips As Boolean = True

        Private Sub Appearance_Changed(sender As Object, e As EventArgs)
            _appearance.Uygula(Me)
            If _appearance.Options.UseBackColor AndAlso Not _appearance.BackColor.IsEmpty Then UseVisualStyleBackColor = False
            If _appearance.Options.UseTextOptions Then TextAlign = _appearance.TextOptions.Hizalama(ContentAlignment.MiddleCenter)
        End Sub

        ''' <summary>The button's image, drawn before its text.</summary>
        Public Shadows Property Image As Image
            Get
                Return MyBase.Image
            End Get
            Set(value As Image)
                MyBase.Image = value
                ResimYerlestir()
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            ResimYerlestir()
        End Sub

        Private Sub ResimYerlestir()
            If MyBase.Image IsNot Nothing AndAlso Not String.IsNullOrEmpty(Text) Then
                ImageAlign = ContentAlignment.MiddleLeft
                TextImageRelation = TextImageRelation.ImageBeforeText
            End If
        End Sub
    End Class

    Public Enum LabelAutoSizeMode
        [Default] = 0
        None = 1
        Horizontal = 2
        Vertical = 3
    End Enum

    ''' <summary>A label whose font, colours and alignment come from Appearance; LineVisible draws a line beside the text.</summary>
    Public Class LabelControl
        Inherits Label

        Private ReadOnly _appearance As New AppearanceObject
        Private _autoSizeMode As LabelAutoSizeMode
        Private _lineVisible As Boolean

        Public Sub New()
            AutoSize = True
            AddHandler _appearance.Changed, AddressOf Appearance_Changed
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return _autoSizeMode
            End Get
            Set(value As LabelAutoSizeMode)
                _autoSizeMode = value
                AutoSize = (value <> LabelAutoSizeMode.None)
            End Set
        End Property

        Public Property LineVisible As Boolean
            Get
                Return _lineVisible
            End Get
            Set(value As Boolean)
                _lineVisible = value : Invalidate()
            End Set
        End Property

        Private Sub Appearance_Changed(sender As Object, e As EventArgs)
            _appearance.Uygula(Me)
            If _appearance.Options.UseTextOptions Then TextAlign = _appearance.TextOptions.Hizalama(ContentAlignment.TopLeft)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _lineVisible Then
                Dim y As Integer = ClientSize.Height \ 2
                Dim w As Integer = TextRenderer.MeasureText(Text, Font).Width + 2
                Using p As New Pen(SystemColors.ControlDark)
                    If w < ClientSize.Width Then e.Graphics.DrawLine(p, w, y, ClientSize.Width, y)
                End Using
            End If
        End Sub
    End Class

    ''' <summary>The editor of the grid cell being edited (GridView.ActiveEditor): its value is the cell's.</summary>
    Public Class BaseEdit
        Friend Oku As Func(Of Object)
        Friend Yaz As Action(Of Object)
        Public Property EditValue As Object
            Get
                Return Oku()
            End Get
            Set(value As Object)
                Yaz(value)
            End Set
        End Property
    End Class

    ''' <summary>A cell's text editor: its value is the text typed so far.</summary>
    Public Class TextEdit
        Inherits BaseEdit
    End Class

    ''' <summary>A drop-down cell's editor while its list is open: Properties is this editor's own copy of the column's, so a
    ''' ShownEditor handler may narrow the list (Properties.DataSource) without changing the column.</summary>
    Public Class LookUpEdit
        Inherits BaseEdit
        Public ReadOnly Property Properties As Repository.RepositoryItemLookUpEdit
        Public Sub New(properties As Repository.RepositoryItemLookUpEdit)
            Me.Properties = properties
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph = 0
        Close = 1
        Right = 2
        Left = 3
        Up = 4
        Down = 5
        Ellipsis = 6
        Combo = 7
        Plus = 8
        Minus = 9
        Delete = 10
        OK = 11
        Undo = 12
        Redo = 13
        Search = 14
        Clear = 15
    End Enum

    ''' <summary>A button of a button editor.</summary>
    Public Class EditorButton
        Public Property Kind As ButtonPredefines = ButtonPredefines.Ellipsis
        Public Property Caption As String = ""
        Public Sub New()
        End Sub
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
        ''' <summary>Text shown on the button.</summary>
        Friend ReadOnly Property Yazi As String
            Get
                If Caption <> "" Then Return Caption
                Select Case Kind
                    Case ButtonPredefines.Combo, ButtonPredefines.Down : Return "▼"
                    Case ButtonPredefines.Up : Return "▲"
                    Case ButtonPredefines.Plus : Return "+"
                    Case ButtonPredefines.Minus : Return "-"
                    Case ButtonPredefines.Close, ButtonPredefines.Delete, ButtonPredefines.Clear : Return "×"
                    Case Else : Return "..."
                End Select
            End Get
        End Property
    End Class

    Public Class EditorButtonCollection
        Inherits System.Collections.ObjectModel.Collection(Of EditorButton)
        Public Sub AddRange(dugmeler As EditorButton())
            For Each d In dugmeler
                Add(d)
            Next
        End Sub
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

    ''' <summary>Names the editor button that was pressed.</summary>
    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As EditorButton
        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>Editor settings a grid column edits its cells with; the grid raises its key events from the cell editor.</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public Property [ReadOnly] As Boolean

        Public Event KeyDown As KeyEventHandler
        Public Event KeyPress As KeyPressEventHandler

        Friend Sub TusBasildi(sender As Object, e As KeyEventArgs)
            RaiseEvent KeyDown(sender, e)
        End Sub
        Friend Sub TusYazildi(sender As Object, e As KeyPressEventArgs)
            RaiseEvent KeyPress(sender, e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
    End Class

    ''' <summary>A text editor with buttons; pressing one raises ButtonClick.</summary>
    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Public ReadOnly Property Buttons As New Controls.EditorButtonCollection
        Public Event ButtonClick As Controls.ButtonPressedEventHandler

        ''' <summary>Raises ButtonClick for a button (the first when none is named).</summary>
        Public Sub DugmeBas(sender As Object, Optional dugme As Controls.EditorButton = Nothing)
            If dugme Is Nothing Then
                If Buttons.Count = 0 Then Buttons.Add(New Controls.EditorButton)
                dugme = Buttons(0)
            End If
            RaiseEvent ButtonClick(sender, New Controls.ButtonPressedEventArgs(dugme))
        End Sub
    End Class

    ''' <summary>A numeric editor: the grid accepts only numbers in its cells.</summary>
    Public Class RepositoryItemCalcEdit
        Inherits RepositoryItemButtonEdit
    End Class

    ''' <summary>A check box editor: a cell holding ValueChecked shows ticked, ValueUnchecked not (True/False stand for 1/0 on number fields).</summary>
    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Public Property ValueChecked As Object = True
        Public Property ValueUnchecked As Object = False
    End Class

    ''' <summary>A drop-down editor: the cell holds the ValueMember of a row of DataSource and shows its DisplayMember.</summary>
    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItem
        Public Property DataSource As Object
        Public Property ValueMember As String = ""
        Public Property DisplayMember As String = ""
    End Class

    Public Class RepositoryItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of RepositoryItem)
        Public Sub AddRange(ogeler As RepositoryItem())
            For Each o In ogeler
                Add(o)
            Next
        End Sub
    End Class

End Namespace
