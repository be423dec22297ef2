' Part of a Windows Forms form class: public fields with defaults, a constructor that builds the
' controls, and disposal of the component container.
Imports DevExpress.XtraEditors
Imports ELisansController
Imports MySql.Data.MySqlClient
Imports eyaz
Partial Public Class IRSALIYE_AL
    Inherits System.Windows.Forms.Form

    'Windows Form Designer tarafından gerekli

    Public H_ARA As Boolean = False
    Public KASAD As String
    Public BASAMAK As Integer = 2
    Public SW As Boolean = False
    Public CSW As Boolean = False
    Public Test As Long = 0

    ''' <summary>
    ''' InitializeComponent runs here so the WithEvents controls are created before any other code
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The Nothing check means a form with no components container still disposes cleanly.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' Base disposal runs whether or not disposing is True.
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents TextBox9 As System.Windows.Forms.TextBox
    Public WithEvents Button10 As DevExpress.XtraEditors.SimpleButton

#Region "BARKOD OKUMA"

#End Region
End Class
