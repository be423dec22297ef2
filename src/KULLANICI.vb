' Declares the controls of a Windows Forms window as fields of a form class: DevExpress buttons,
' standard combo boxes, labels, a text box, and a context menu with ten menu items. Each field is
' Friend and WithEvents, so any code in the same assembly can reach it, and the control it holds
' can raise events into methods bound with Handles clauses. No logic runs here, and each field
' stays Nothing until a control instance is assigned to it.
Imports EyazWorks
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports System.Net.Mail
Partial Public Class KULLANICI
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Assigning a different control to a WithEvents field detaches Handles-bound handlers from the
    ''' old instance and attaches them to the new one, so replacing a control at run time keeps its
    ''' event wiring.
    ''' </summary>
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents K_Combo2 As System.Windows.Forms.ComboBox
    Friend WithEvents SimpleButton10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label48 As System.Windows.Forms.Label
    ''' <summary>
    ''' The combo boxes K_ComboBox1 through K_ComboBox15 are declared in descending order, which has
    ''' no effect on their tab order or position on the form.
    ''' </summary>
    Friend WithEvents K_ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents K_ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents K_ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents K_ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents K_ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents K_ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents K_ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents K_ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents K_ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents K_ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents K_ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents K_ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents K_ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents K_ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents K_ComboBox1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The fifteen buttons K_Button4 through K_Button18 share the DevExpress SimpleButton type, so
    ''' each can carry its own Click handler through Handles.
    ''' </summary>
    Friend WithEvents K_Button15 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents K_Button14 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents K_Button13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents K_Button12 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents K_Button11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents K_Button10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents K_Button9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents K_Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents K_Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents K_Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents K_Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents K_Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents K_Button16 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents K_Button17 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents K_Button18 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' ContextMenu and MenuItem are the older Windows Forms menu classes; the menu appears only
    ''' when assigned to a control's ContextMenu property or opened with its Show method.
    ''' </summary>
    Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenu
    Friend WithEvents KMY_1 As System.Windows.Forms.MenuItem
    Friend WithEvents KMY_2 As System.Windows.Forms.MenuItem
    Friend WithEvents KMY_3 As System.Windows.Forms.MenuItem
    Friend WithEvents KMY_4 As System.Windows.Forms.MenuItem
    Friend WithEvents KMY_5 As System.Windows.Forms.MenuItem
    Friend WithEvents KMY_6 As System.Windows.Forms.MenuItem
    Friend WithEvents KMY_7 As System.Windows.Forms.MenuItem
    Friend WithEvents KMY_8 As System.Windows.Forms.MenuItem
    Friend WithEvents KMY_9 As System.Windows.Forms.MenuItem
    Friend WithEvents KMY_10 As System.Windows.Forms.MenuItem
    Friend WithEvents ComboBox27 As System.Windows.Forms.ComboBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents ComboBox28 As System.Windows.Forms.ComboBox
#End Region

End Class
