' Partial Windows Forms class that builds a DevExpress tab control with its pages, sets up a few
' form-level state fields, and releases the designer's component container when the form is
' disposed.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Partial Public Class STOK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created with New at declaration, so these controls exist before the constructor runs;
    ''' WithEvents lets Handles clauses attach to their events.
    ''' </summary>
    Friend WithEvents TabControl1 As New DevExpress.XtraTab.XtraTabControl
    Friend WithEvents TabPage7 As New DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage0 As New DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage1 As New DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage2 As New DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage3 As New DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage4 As New DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage5 As New DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage6 As New DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage8 As New DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage9 As New DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage13 As New DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage14 As New DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage12 As New DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage17 As New DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage18 As New DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage19 As New DevExpress.XtraTab.XtraTabPage

    ''' <summary>
    ''' Start empty, False and zero.
    ''' </summary>
    Dim TABLO As String = ""
    Dim SW As Boolean = False
    Dim okundu As Boolean = False
    Dim TabAdi As Int32 = 0

    ''' <summary>
    ''' InitializeComponent must run first so the designer-built controls exist before the form is
    ''' shown.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The components container can be Nothing, so it is checked before Dispose is called.
            If components IsNot Nothing Then components.Dispose()
        End If
        ' Runs whether or not disposing is True, so the base form always gets to release its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
