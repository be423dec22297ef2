' Declares a Windows Forms form as a partial class that owns its child controls as fields and
' handles construction and disposal. The constructor has to run InitializeComponent before the
' controls are used, and Dispose releases the component container before the base form tears down
' its window and children. Every control field is declared WithEvents, so any handler with a
' matching Handles clause is attached and detached automatically as the field is assigned.
Partial Public Class FIRMA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves every
    ''' Handles-bound handler from the old instance to the new one.
    ''' </summary>
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Both fields use the eyaz.TbTarih type rather than a standard TextBox, so the members
    ''' available on them come from that type.
    ''' </summary>
    Friend WithEvents Ttextbox2 As eyaz.TbTarih
    Friend WithEvents Ttextbox1 As eyaz.TbTarih
    ''' <summary>
    ''' The DevExpress SimpleButton raises Click like a standard button, so Handles clauses bind to
    ''' it the same way.
    ''' </summary>
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_VSifre As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Txt_VUser As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Txt_Katalog As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Txt_VKaynak As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_WYol As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Txt_FYol As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Txt_FSifre As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Txt_FUser As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents VD As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label

    ''' <summary>
    ''' Nothing else in this class assigns the control fields, so they stay Nothing until
    ''' InitializeComponent has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' When disposing is False only the base cleanup runs, because the component container may
    ''' already have been finalized.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The guard skips the call when components was never assigned, avoiding a null
            ' reference during cleanup.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both cases and releases the window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' The order in which fields are declared has no effect on layout or tab order.
    ''' </summary>
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents KKON As System.Windows.Forms.Label
    Friend WithEvents K_ID As System.Windows.Forms.Label
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_ARA As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_BUL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_YENI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' A LinkLabel also raises LinkClicked, which fires only when a link area is clicked, not for
    ''' the rest of the label.
    ''' </summary>
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label

End Class
