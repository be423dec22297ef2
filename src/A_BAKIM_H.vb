' A Windows Forms window whose fields hold its controls: DevExpress buttons, numbered check boxes,
' a text box, labels, group boxes, a picture box and a progress bar. It also exposes an integer
' and a thread for other code to use. The constructor builds the controls through
' InitializeComponent, and the Dispose override releases the component container before handing
' off to the base form.
Partial Public Class A_BAKIM_H
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these WithEvents lets Handles clauses bind event handlers to whichever control
    ''' instance is assigned to the field.
    ''' </summary>
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_YENI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents pb1 As ProgressBar
    Friend WithEvents TLOG As Label
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents CheckBox7 As CheckBox
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents CheckBox9 As CheckBox
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CheckBox10 As CheckBox
    Friend WithEvents CheckBox11 As CheckBox
    Friend WithEvents CheckBox12 As CheckBox
    Friend WithEvents CheckBox14 As CheckBox
    Public WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CheckBox15 As CheckBox
    Friend WithEvents CheckBox16 As CheckBox
    Friend WithEvents CheckBox17 As CheckBox
    Friend WithEvents CheckBox18 As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CheckBox20 As CheckBox
    Friend WithEvents CheckBox19xx As CheckBox
    Friend WithEvents CheckBox13 As CheckBox
    Public WithEvents Button4 As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Public and starting at zero, so other code can read or change it directly.
    ''' </summary>
    Public Mesaj As Integer = 0
    ''' <summary>
    ''' Stays Nothing until some code assigns a thread; Dispose below never stops or joins it.
    ''' </summary>
    Public IS_PARCASI1 As Threading.Thread

    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents fields hold live controls before any
    ''' handler or caller touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, so managed components are released
        ' only then and not during finalization.
        If disposing Then
            ' The container may be Nothing when no non-visual components were ever added, so this
            ' guard prevents a null reference.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs in every case so the base form can release its window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub
End Class
