' Defines a Windows Forms form that holds a data grid, DevExpress buttons, text boxes, labels and
' combo boxes, along with public fields for callers to read or set; on disposal it releases its
' component container and then the base form.
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors
Partial Public Class rapor_bilanco
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DG1 As System.Windows.Forms.DataGrid
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents K_ID As System.Windows.Forms.Label
    Friend WithEvents B_BUL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents KKON As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton

    Public TABLO As String = ""
    ''' <summary>
    ''' Column names kept as one comma-separated string, so it can be placed whole into a field
    ''' list; its type is inferred from the literal.
    ''' </summary>
    Const ALANLAR = "a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul, a_isltur"
    ''' <summary>
    ''' SECIM is a Byte, so it can only hold 0 to 255.
    ''' </summary>
    Public MID As Integer = 0, MAD As String = "", TUR As Long = 0, SECIM As Byte = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit dispose, not during finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whether or not disposing is true, so base form resources are always released.
        MyBase.Dispose(disposing)
    End Sub

End Class
