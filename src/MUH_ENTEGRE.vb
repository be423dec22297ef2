' Declares a Windows Forms form whose public fields start at false, zero or empty values and can
' be set by other code; disposal releases the component container before the base form.
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors
Imports DevExpress.Utils.KeyboardHandler
Imports DevExpress.Limitations

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MUH_ENTEGRE
    Inherits System.Windows.Forms.Form

    Public HPS As New sinifmuh
    Public SW As Boolean = False
    Public TAB_IZIN As Boolean = False
    ''' <summary>
    ''' Public fields, so callers can assign them before use; they default to zero and empty
    ''' strings.
    ''' </summary>
    Public GELEN_TUR As Integer = 0
    Public GELEN_IDD As Int64 = 0
    Public GELEN_YER As String = ""
    Public GELEN_TAR As String = ""
    ''' <summary>
    ''' Created empty with the form, with no columns defined.
    ''' </summary>
    Dim DT_Hata As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not during finalization.
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton

End Class
