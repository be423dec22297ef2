' Partial Windows Forms form that keeps one DataTable and one Boolean flag per instance, builds
' its controls in the constructor and releases its component container when disposed. The Friend
' WithEvents fields are the form's controls, a mix of standard Windows Forms types and DevExpress
' SimpleButtons, exposed so that Handles clauses can attach event handlers to them.
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils
Imports ELisansExtensions
Imports ELisansController
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraCharts
Imports MySql.Data.MySqlClient
Imports System.Data.Odbc

Partial Public Class U_AGAC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A new, empty DataTable is created for every form instance, so two open copies of this form
    ''' never share rows.
    ''' </summary>
    Dim tablo As New DataTable
    ''' <summary>
    ''' Starts as False on every new instance.
    ''' </summary>
    Dim H_ARA As Boolean = False

    ''' <summary>
    ''' The constructor does nothing but call InitializeComponent, so any further setup has to come
    ''' after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose (disposing True), because
        ' during finalization the objects they refer to may already have been collected.
        If disposing Then
            ' components can be Nothing when no component needed a container, and this check
            ' avoids a NullReferenceException in that case.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether disposing is True or False, so the Form always frees its own
        ' window resources.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Because these fields are declared WithEvents, assigning a new control to one of them
    ''' detaches its Handles-bound handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Unqualified names such as Label, TextBox, GroupBox and Panel are resolved through the file's
    ''' Imports, while the buttons are always DevExpress SimpleButtons.
    ''' </summary>
    Friend WithEvents Label11 As Label
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents KKON As Label
    Friend WithEvents Button10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents K_ID As Label
    Friend WithEvents Button11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label8 As Label
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents Button13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel1 As Panel
    Friend WithEvents BFis_Kaydet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label9 As Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents Button14 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button20 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label

End Class
