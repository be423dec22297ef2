Imports System.Data.OleDb
Partial Public Class DEPISTEK_ONAY
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates every control field, so no code here may touch a control before
    ''' that call.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Starts False for each new form instance.
    ''' </summary>
    Dim H_ARA As Boolean = False

    ''' <summary>
    ''' Each form instance gets its own table, which is empty until rows are added.
    ''' </summary>
    Dim tablo2 As New DataTable

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose; when disposing is False,
        ' other managed objects may already be finalized and must not be touched.
        If disposing Then
            ' components stays Nothing if the designer created no container-hosted components, so
            ' it is checked before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form must be disposed in both cases so it releases its window handle and child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

End Class
