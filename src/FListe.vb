' Designer half of a form that declares its labels, combo box and buttons, builds them in the
' constructor, and on disposal releases the component container before the base form cleans up.
Imports System.Data.SqlClient
Imports EyazWorks.MDI
Imports eyaz

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FListe
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents ComboBox7 As ComboBox
    Friend WithEvents CARI As HL_LISTE
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Public flag that starts False, so code outside the form can read or set it.
    ''' </summary>
    Public SW As Boolean = False

    ''' <summary>
    ''' Controls are built here; until then the WithEvents fields are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Skips the container when it was never created, or when called from finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case.
        MyBase.Dispose(disposing)
    End Sub

End Class
