' Declares one part of the partial Windows Forms class FATURA_AL: two public numeric values and
' the Friend WithEvents fields that hold its labels, buttons, menu items, tab pages, text boxes,
' group boxes and other controls. Every field starts as Nothing or zero, and the WithEvents fields
' only raise events into this class once a control object has been assigned to them.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports eyaz
Partial Public Class FATURA_AL
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Public Long, so other code in the program can read or set it directly; it holds 0 until
    ''' something assigns it.
    ''' </summary>
    Public eb_sira As Long
    ''' <summary>
    ''' Public Integer that defaults to 0; nothing in this part of the class reads or changes it.
    ''' </summary>
    Public FIYAT_DEGISIM_ALIS As Integer

    ''' <summary>
    ''' With WithEvents, any method of this class with a Handles clause naming one of these fields
    ''' follows whichever control is currently assigned. Assigning a new control moves the handlers
    ''' to it, and Nothing detaches them.
    ''' </summary>
    Friend WithEvents MenuItem45 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem46 As System.Windows.Forms.MenuItem
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents MenuItem47 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Several fields named Button or SimpleButton are DevExpress SimpleButton controls, not
    ''' Windows Forms buttons, so code that uses them must work with the DevExpress type's members.
    ''' </summary>
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Button42 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button41 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button40 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button16 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents MenuItem48 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem49 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem50 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents XGrid2 As eyaz.XGrid
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Under the usual Windows Forms designer pattern, components placed in this container are
    ''' disposed together with the form; the field stays Nothing until a container is created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

#End Region

    ''' <summary>
    ''' TabPage fields stay Nothing until assigned; events handled through them start only once a
    ''' page object is set.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Button9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Button23 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' ComboBox3 is declared WithEvents, so selection or text-change handlers bound by Handles
    ''' clauses fire only after a control is assigned.
    ''' </summary>
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    ''' <summary>
    ''' A standard Windows Forms CheckBox used under this name; its Checked state is read through
    ''' this field.
    ''' </summary>
    Friend WithEvents sg1 As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label34 As System.Windows.Forms.Label
End Class
