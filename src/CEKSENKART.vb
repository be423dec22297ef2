' Declares the controls of the CEKSENKART form as Friend WithEvents fields, so that code anywhere
' in the assembly can reach them and methods with Handles clauses can receive their events.
' Standard Windows Forms labels, combo boxes, check boxes, radio buttons and group boxes sit
' alongside eyaz editors and grids and DevExpress buttons. The fields start as Nothing, so any use
' before they are assigned throws a NullReferenceException.
Imports eyaz.eyazdll4
Imports EyazWorks.DataModul
Imports EyazWorks.Printing
Imports DevExpress.XtraEditors
Imports ELisans
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Transactions
Imports EyazWorks

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CEKSENKART
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves any Handles-bound
    ''' handlers from the old instance to the new one.
    ''' </summary>
    Friend WithEvents LBL_DOVID As Label
    Friend WithEvents CB_DOVID As ComboBox
    Friend WithEvents LBL_DOVKUR As Label
    Friend WithEvents TN_DOVKUR As eyaz.TNsayi
    Friend WithEvents LBL_DOVTUT As Label
    Friend WithEvents TN_DOVTUT As eyaz.TNsayi

    ''' <summary>
    ''' Unlike TN_DOVKUR and TN_DOVTUT, the TM_ fields here are eyaz Tmetin editors, not TNsayi
    ''' editors.
    ''' </summary>
    Friend WithEvents LBL_VNO As Label
    Friend WithEvents TM_VNO As eyaz.Tmetin
    Friend WithEvents LBL_VDA As Label
    Friend WithEvents TM_VDA As eyaz.Tmetin
    Friend WithEvents LBL_TCNO As Label
    Friend WithEvents LBL_IBAN As Label
    Friend WithEvents TM_IBAN As eyaz.Tmetin
    Friend WithEvents LBL_DURUMID As Label
    ''' <summary>
    ''' TN_TCNO is a Tmetin, not a TNsayi, despite its TN_ prefix. Code must not treat it as a
    ''' numeric editor.
    ''' </summary>
    Friend WithEvents TN_TCNO As eyaz.Tmetin
    ''' <summary>
    ''' Both grids, XGrid2 and XGrid3, are eyaz.XGrid controls and not DevExpress or Windows Forms
    ''' grids.
    ''' </summary>
    Friend WithEvents XGrid2 As eyaz.XGrid
    Friend WithEvents FTUR As Label
    Friend WithEvents L_CSTUR As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_F5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LB_DURUM As Label
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents TNsayi2 As eyaz.TNsayi
    Friend WithEvents TNsayi1 As eyaz.TNsayi
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    ''' <summary>
    ''' Button1 and Button2 are DevExpress SimpleButtons and not System.Windows.Forms.Button, so
    ''' code must use the SimpleButton type and its members.
    ''' </summary>
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_BRDAC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GrpB_Tahsil As GroupBox
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents L_KasBank As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XGrid3 As eyaz.XGrid
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_PTAHSIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_DEVIR As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' ContextMenu and MenuItem are the classic Windows Forms menu classes, not ContextMenuStrip
    ''' and ToolStripMenuItem. Their events and properties differ from the strip versions.
    ''' </summary>
    Friend WithEvents ContextMenu1 As ContextMenu
    ''' <summary>
    ''' A MenuItem raises Click when it is chosen, and its owning ContextMenu raises Popup just
    ''' before it shows.
    ''' </summary>
    Friend WithEvents SU_MenuItem1 As MenuItem
    Friend WithEvents SU_MenuItem2 As MenuItem
    Friend WithEvents SU_MenuItem3 As MenuItem
    Friend WithEvents SU_MenuItem4 As MenuItem
    Friend WithEvents B_EXT_YEDEKLE As DevExpress.XtraEditors.SimpleButton

End Class
