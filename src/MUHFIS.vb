' Declares the WithEvents control fields of a Windows Forms form, a public grid-cell field and a
' Win32 MessageBeep import. Standard WinForms controls are mixed with DevExpress SimpleButton
' buttons. Because every control field is WithEvents, methods of this class can attach to its
' events with Handles clauses that use the field name, so renaming a field also means updating
' those clauses.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports System.Security.Cryptography

Partial Public Class MUHFIS
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The two tab pages and the TabControl declared below are separate fields, so a page must be
    ''' added to the control's TabPages collection to be shown in it.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Buttons are DevExpress SimpleButton rather than WinForms Button, so the project must
    ''' reference the DevExpress.XtraEditors assembly, and their properties follow the DevExpress
    ''' API.
    ''' </summary>
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents KKON As System.Windows.Forms.Label
    Friend WithEvents Button10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents K_ID As System.Windows.Forms.Label
    Friend WithEvents Button11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Button13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Declared with the same type as the numbered buttons, so it binds and behaves like them.
    ''' </summary>
    Friend WithEvents BFis_Kaydet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents FTUR As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button23 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Button20 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents sg1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button12 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button14 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' ListBox1 and PictureBox1 are the only list and image controls declared here.
    ''' </summary>
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Public and not WithEvents, so any class holding the form can read or replace it, and no
    ''' Handles clause can bind to its events; it stays Nothing until assigned, so readers must
    ''' check for Nothing first.
    ''' </summary>
    Public H_Hucre As DataGridViewCell

    ''' <summary>
    ''' Declared as a Sub, so the Boolean result of the Win32 call is discarded and a failed beep
    ''' goes unnoticed; N is passed as a 32-bit Integer and selects the sound type, and Private
    ''' limits callers to this class.
    ''' </summary>
    Private Declare Sub MessageBeep Lib "User32" (ByVal N As Integer)

End Class
