' Declares, in one part of the partial FATURA_SAT form class, the form's controls and a few shared
' fields, with no methods of its own. Each control is a Friend WithEvents field, so any method in
' the class that names one in a Handles clause is attached to that field's events, and code
' elsewhere in the same assembly can reach the control directly. Every field here starts as
' Nothing, or zero for eb_sira, and a read before any assignment yields that default.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DevExpress
Imports eyaz.eyazdll4
Imports eyaz.eyazdll
Imports EyazWorks
Imports GALBEREX.IrsaliyeHizmetModule

Partial Public Class FATURA_SAT
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents ties handlers to the field, not to the object, so assigning a different control
    ''' to any of these fields detaches Handles-based handlers from the old instance and attaches
    ''' them to the new one.
    ''' </summary>
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' The button fields here use the DevExpress SimpleButton type rather than the Windows Forms
    ''' Button, so their members and appearance settings are those of DevExpress.XtraEditors.
    ''' </summary>
    Friend WithEvents Button9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Button23 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents sg1 As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its name, Label27 is typed as a TextBox, so code that uses it gets TextBox members
    ''' such as an editable Text and ReadOnly.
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
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Button26 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label45x As System.Windows.Forms.Label
    Friend WithEvents Button19 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents V_SQL As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ContextMenu and MenuItem are the older Windows Forms menu classes; a ContextMenu is shown
    ''' for a control through that control's ContextMenu property.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' TbTarih, TBSaat, XGrid and CbMs come from the imported eyaz library, so their behaviour is
    ''' defined there and not in this form.
    ''' </summary>
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox24 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents CbM_Sube As eyaz.CbMs
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents CB_IS_SUBE As System.Windows.Forms.ComboBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents L_FLISTE As System.Windows.Forms.Label
    Friend WithEvents B_FLST As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents L_FLBAS As System.Windows.Forms.Label
    Friend WithEvents MenuItem39 As System.Windows.Forms.MenuItem
    Friend WithEvents Miktar_Yay As System.Windows.Forms.MenuItem
    Friend WithEvents BrmFiyat_Yay As System.Windows.Forms.MenuItem
    Friend WithEvents Kdv_Yay As System.Windows.Forms.MenuItem
    Friend WithEvents Iskonto_Yay As System.Windows.Forms.MenuItem
    Friend WithEvents Aciklama_Yay As System.Windows.Forms.MenuItem
    Friend WithEvents ComboBox25 As System.Windows.Forms.ComboBox
    Friend WithEvents MenuItem40 As System.Windows.Forms.MenuItem
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GRP_DOku As System.Windows.Forms.GroupBox
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents MenuItem44 As System.Windows.Forms.MenuItem
    Friend WithEvents Lbl_Limit As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents TbSaat3 As eyaz.TBSaat
    Friend WithEvents CB_Tarih As System.Windows.Forms.ComboBox
    Friend WithEvents TbTarih3 As eyaz.TbTarih
    Friend WithEvents TbTarih4 As eyaz.TbTarih
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents ContextMenu4 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem45 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem46 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem47 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem48 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem49 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem50 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem51 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem52 As System.Windows.Forms.MenuItem
    Friend WithEvents XGrid2 As eyaz.XGrid
    Friend WithEvents XGrid3 As eyaz.XGrid

    ''' <summary>
    ''' This field is Public and has no initializer, so it is Nothing until assigned, and any reader
    ''' must check for Nothing before using the cell's Value or its grid.
    ''' </summary>
    Public H_Hucre As DataGridViewCell
    ''' <summary>
    ''' Because this is a Public Const, the value 2 is copied into every caller at compile time, so
    ''' a change here reaches other assemblies only once they are rebuilt.
    ''' </summary>
    Public Const KBS As Integer = 2

    ''' <summary>
    ''' This 64-bit Long starts at 0. Because it is Public, any code holding the form can read or
    ''' change it, so its value depends on the order in which callers write it.
    ''' </summary>
    Public eb_sira As Long
    ''' <summary>
    ''' Only members of FATURA_SAT, across all of its partial parts, can set this field. It starts
    ''' as Nothing, which string concatenation treats as empty, while calling a method on it before
    ''' the first assignment throws.
    ''' </summary>
    Private eTarih As String

End Class
