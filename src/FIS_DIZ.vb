' Declares a Windows Forms form holding a four-page tab control, labels, three text boxes, two
' DevExpress buttons, an OleDb adapter, a public grid cell reference and five public DataTables.
' The constructor calls InitializeComponent, and Dispose releases the components container before
' handing off to the base form.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports System.Collections.Generic
Imports System.Data.OleDb

Partial Public Class FIS_DIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public and never assigned here, so it stays Nothing until other code sets it.
    ''' </summary>
    Public H_Hucre As DataGridViewCell

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton

    Dim DA As OleDbDataAdapter
    ''' <summary>
    ''' Each table is created with the form, so it starts empty rather than Nothing.
    ''' </summary>
    Public tabloA As New DataTable
    Public tabloB As New DataTable
    Public tabloC As New DataTable
    Public tabloD As New DataTable
    Public tabloE As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose call, not on the finalizer
        ' path.
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' The base form's cleanup runs whether disposing is True or False.
        MyBase.Dispose(disposing)
    End Sub
End Class
