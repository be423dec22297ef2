Imports ELIS.ELogger
Imports System.Data.OleDb
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.Utils.Menu
Imports ELisansExtensions
Partial Public Class DEPISTEK
    Inherits System.Windows.Forms.Form

#Region "Degiskenler"

    ''' <summary>
    ''' These are instance fields, so each opened window starts with both flags False and its own
    ''' empty table.
    ''' </summary>
    Dim H_ARA As Boolean = False
    Dim SW As Boolean = False
    Dim tablo2 As New DataTable
#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because every control field below stays Nothing until it
    ''' is assigned there.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposal of the component list runs only when called from Dispose(), not from the
        ' finalizer, because other managed objects may already be finalized by then.
        If disposing Then
            ' The components container stays Nothing when the designer added no components that
            ' need it, so it is checked first.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call must run on both paths so the form's window handle and its child controls
        ' are released.
        MyBase.Dispose(disposing)
    End Sub

End Class
