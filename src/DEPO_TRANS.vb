' Declares, as fields, the controls of one part of the partial class DEPO_TRANS, a Windows Forms
' window derived from Form. It mixes standard WinForms controls with DevExpress SimpleButton
' buttons and the HL_LISTE and eyaz.TNsayi types. Every control field is Friend WithEvents, so any
' part of the class can attach handlers to it through Handles clauses, and other code in the same
' assembly can reach it. No control is created here: each field holds Nothing until it is
' assigned, so that assignment must run before any handler or method uses a control. Two private
' Boolean fields at the end are state shared by all parts of the class.
Imports EyazWorks

Partial Public Class DEPO_TRANS
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' TabPage1 and TabPage2 are separate fields from TabControl1, and a page appears inside the
    ''' tab control only once it is added to that control's TabPages collection.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These buttons are DevExpress SimpleButton rather than System.Windows.Forms.Button, so
    ''' handlers attach to the DevExpress control's Click event, and code that expects the WinForms
    ''' Button type cannot take these fields.
    ''' </summary>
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
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BFis_Kaydet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Button9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' STOK, HL_CarAlac and HL_CarBorc share the HL_LISTE type, so a single handler can name all
    ''' three in its Handles clause when the same event logic must serve each list.
    ''' </summary>
    Friend WithEvents STOK As HL_LISTE
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Button18 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    ''' <summary>
    ''' ContextMenu1 and ContextMenu3 hold the MenuItem fields below. A menu item raises Click only
    ''' after it is added to a menu's MenuItems, and that menu is set as a control's ContextMenu or
    ''' shown directly.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' S_GRP_GUN collects two numbered combo-and-button pairs, C_grup5 with B_grup5 and C_grup6
    ''' with B_grup6, their labels L_GRP5 and L_GRP6, and the B_grup_Kapat button. Code that shows
    ''' or hides the group box affects all of them together.
    ''' </summary>
    Friend WithEvents S_GRP_GUN As System.Windows.Forms.GroupBox
    Friend WithEvents B_grup6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_grup5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_grup_Kapat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents C_grup6 As System.Windows.Forms.ComboBox
    Friend WithEvents C_grup5 As System.Windows.Forms.ComboBox
    Friend WithEvents L_GRP6 As System.Windows.Forms.Label
    Friend WithEvents L_GRP5 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    ''' <summary>
    ''' F_GUNCEL collects F_FADI, F_FKOSUL, F_FDEGER, the F_FIYAT label and the F_GUNCELLE and
    ''' F_KAPAT buttons. Of these, F_FDEGER alone is typed eyaz.TNsayi, written with its namespace
    ''' qualifier.
    ''' </summary>
    Friend WithEvents F_GUNCEL As System.Windows.Forms.GroupBox
    Friend WithEvents F_FDEGER As eyaz.TNsayi
    Friend WithEvents F_GUNCELLE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents F_FKOSUL As System.Windows.Forms.ComboBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents F_KAPAT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents F_FADI As System.Windows.Forms.ComboBox
    Friend WithEvents F_FIYAT As System.Windows.Forms.Label
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents ContextMenu3 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem32 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem31 As System.Windows.Forms.MenuItem
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents E_IDNO As System.Windows.Forms.TextBox
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents HL_CarAlac As HL_LISTE
    Friend WithEvents HL_CarBorc As HL_LISTE
    ''' <summary>
    ''' SW and CSW are Private, so only code inside DEPO_TRANS can read or set them. As Boolean
    ''' fields, they start as False for each new form instance until code assigns them.
    ''' </summary>
    Private SW As Boolean
    Private CSW As Boolean
End Class
