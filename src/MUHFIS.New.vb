Partial Public Class MUHFIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before any control is touched, because every WithEvents field
    ''' stays Nothing until it assigns them.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from the finalizer, so managed objects such as
        ' components must not be touched then.
        If disposing Then
            ' components stays Nothing when the designer has created no component that needs it,
            ' so the check avoids a null reference.
            If components IsNot Nothing Then components.Dispose()
        End If
        ' The base call runs on both paths so the window handle and the controls are still
        ' released.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' These fields belong to each form instance, so every open window starts at False, 0 and 0 and
    ''' keeps its own state.
    ''' </summary>
    Dim SW As Boolean = False
    Dim IDD As Long = 0
    Dim TUR As Integer = 0
    ''' <summary>
    ''' Field initializers run before the constructor body, so HPS already exists when
    ''' InitializeComponent raises any events.
    ''' </summary>
    Dim HPS As New sinifmuh

End Class
