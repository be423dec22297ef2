Partial Public Class rapor_caristok
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every control field below stays Nothing until InitializeComponent runs, so any setup that
    ''' touches them must come after that call.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Public and writable by whoever opens the form; it holds 0 unless the caller sets it before
    ''' the form uses it.
    ''' </summary>
    Public Cagiran As Int64 = 0

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose; on the finalizer path
        ' (disposing False) they may already be finalized and must not be touched.
        If disposing Then
            ' components can be Nothing when the form holds no designer components that need it.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths and last, so the base form frees its own resources after the
        ' components.
        MyBase.Dispose(disposing)
    End Sub
End Class
