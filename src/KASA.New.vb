Partial Public Class KASA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The WithEvents controls below are Nothing until InitializeComponent creates them, so any
    ''' setup that touches a control must come after that call.
    ''' </summary>
    Sub New()
        ' Bu çağrı Windows Form Tasarımcısı için gereklidir.
        InitializeComponent()
        ' InitializeComponent() çağrısından sonra herhangi bir başlatma işlemini ekleyin.
    End Sub
    ''' <summary>
    ''' Created with each form instance, so it is never Nothing, but it holds no rows until
    ''' something fills it.
    ''' </summary>
    Dim DB_EXT_TL As New DataTable
    ''' <summary>
    ''' Starts as an empty string rather than Nothing.
    ''' </summary>
    Dim TABLO As String = ""

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' components stays Nothing when the designer adds no non-visual components, so it is
            ' checked before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
