' Partial Windows Forms class that declares the form's controls as WithEvents fields, adds two
' public Boolean flags, builds the controls in its constructor and releases its component
' container on dispose; WithEvents lets Handles clauses elsewhere in the class bind to these
' controls' events.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class URETIM_PLANLAMA
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The first nine fields come in groups of three: an eyaz.Tmetin, a DevExpress SimpleButton and
    ''' a Label.
    ''' </summary>
    Friend WithEvents TM_GDEPO As eyaz.Tmetin
    Friend WithEvents BTN_GDEPO As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LBL_GDEPO As System.Windows.Forms.Label
    Friend WithEvents TM_CDEPO As eyaz.Tmetin
    Friend WithEvents BTN_CDEPO As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LBL_CDEPO As System.Windows.Forms.Label
    Friend WithEvents TM_RECETE As eyaz.Tmetin
    Friend WithEvents BTN_RECETE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LBL_RECETE As System.Windows.Forms.Label
    Friend WithEvents B_TAMAM As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As Label
    Friend WithEvents CB_UDURUM As ComboBox
    Friend WithEvents BTN_IHTIYAC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Panel7 As Panel
    Friend WithEvents BTN_Gizle As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_ListeYazdir As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DGV1 As eyaz.XGrid
    Friend WithEvents CMS1 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem

    Public SW As Boolean = False
    Public TAB_IZIN As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first, since every control field stays Nothing until it is
    ''' created there.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes base disposal run even if disposing the container throws.
        Try
            ' The container is released only on explicit disposal and only when it exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
