' Partial Windows Forms class that builds its controls on construction, frees its component
' container on disposal, and exposes buttons and text boxes as WithEvents fields.
Partial Public Class IRSALIYE_SAT
    Inherits System.Windows.Forms.Form

    Dim H_ARA As Boolean = False
    Dim BASAMAK As Integer = 2
    Dim SW As Boolean = False
    Dim CSW As Boolean = False
    Dim Test As Int64 = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are freed only on explicit disposal, yet the base call always runs.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls.
    ''' </summary>
    Public WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents TextBox9 As TextBox
    Public WithEvents Button10 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents TextBox12 As TextBox
    Public WithEvents TextBox19 As TextBox
End Class
