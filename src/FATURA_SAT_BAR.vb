' Declares the controls and public state of a Windows Forms form: labels, text boxes, check boxes,
' group boxes, a panel, a link label and DevExpress buttons held as WithEvents fields. It also
' declares public fields for a grid cell and two 64-bit numbers, plus one integer constant. Code
' holding a form instance can read and set this state directly.
Imports ELSAN
Imports eyaz.eyazdll4
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class FATURA_SAT_BAR
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses, and
    ''' assigning a new object to such a field moves those handlers to it. Friend keeps every
    ''' control field reachable from anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' The buttons are DevExpress SimpleButton controls while the other inputs are standard Windows
    ''' Forms controls, so button code works against the DevExpress API.
    ''' </summary>
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents KKON As System.Windows.Forms.Label
    Friend WithEvents Button10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents K_ID As System.Windows.Forms.Label
    Friend WithEvents Button11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BFis_Kaydet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Button14 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FTUR As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Button23 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sg1 As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its Label name, this field is a TextBox, so its text can be edited at run time.
    ''' </summary>
    Friend WithEvents Label27 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Button16 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button17 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button25 As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Public and Nothing until something assigns it, so code reading it must allow for no cell
    ''' being set.
    ''' </summary>
    Public H_Hucre As System.Windows.Forms.DataGridViewCell
    ''' <summary>
    ''' A Long field that starts at 0 until assigned.
    ''' </summary>
    Public DEPO As Long

    ''' <summary>
    ''' Const fixes the value at compile time and makes it usable as FATURA_SAT_BAR.KBS without a
    ''' form instance.
    ''' </summary>
    Public Const KBS As Integer = 2

    ''' <summary>
    ''' Int64 is the same type as Long; the field starts at 0 and, being public, can be changed by
    ''' any code that holds the form.
    ''' </summary>
    Public eb_sira As Int64

End Class
