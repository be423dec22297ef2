' Declares the controls of a Windows Forms report window as fields: buttons, labels, combo boxes,
' check boxes, text boxes, a tab control with three pages, three eyaz.XGrid grids, and several
' eyaz, GALBEREX and HL_LISTE controls. Every control field is Friend WithEvents, so any code in
' the assembly can reach it, and any method of this class that names it in a Handles clause is
' subscribed to its events automatically. Assigning a new object to such a field moves those
' subscriptions from the old control to the new one.
Imports eyaz
Imports GALBEREX.genel
Imports ELisansController
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports ELisansExtensions
Imports EyazWorks
Imports DevExpress
Imports DevExpress.XtraGrid.Views.Grid
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors.Repository

Partial Public Class rapor_caristok
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed as IContainer rather than a concrete class, so whatever is assigned here can be used
    ''' only through IContainer members: adding, removing and listing components, and disposing them
    ''' together.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Ttextbox1 As eyaz.TbTarih
    Friend WithEvents Ttextbox2 As eyaz.TbTarih
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' HL_LISTE backs five fields in this class: HL_Cari1, HL_Cari2, HL_Cari3, YAZAR and YAYINCI.
    ''' </summary>
    Friend WithEvents HL_Cari1 As HL_LISTE
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' SGruplar is written with the full GALBEREX name, while HL_LISTE is left unqualified and
    ''' found through the imports and the enclosing namespace.
    ''' </summary>
    Friend WithEvents SGruplar1 As GALBEREX.SGruplar
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents YAZAR As HL_LISTE
    Friend WithEvents YAYINCI As HL_LISTE
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Ttextbox3 As eyaz.TbTarih
    Friend WithEvents Ttextbox4 As eyaz.TbTarih
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CB_IS_SUBE As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' CbM_Sube, CbM_Sat, CbM_Sat2, CbM_Sat3, CbM_Al and CbM_Depo all share the eyaz.CbMs type, so
    ''' code written against one of them compiles for the others with only the field name changed.
    ''' </summary>
    Friend WithEvents CbM_Sube As eyaz.CbMs
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Pnl_yazarYayin As System.Windows.Forms.Panel
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents CbM_Sat As eyaz.CbMs
    Friend WithEvents CbM_Al As eyaz.CbMs
    Friend WithEvents CbM_Depo As eyaz.CbMs
    ''' <summary>
    ''' The fields alone do not decide which of XGrid1 to XGrid3 sits on which of TabPage1 to
    ''' TabPage3, because placement comes from the parent each control is added to.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents XGrid2 As eyaz.XGrid
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents XGrid3 As eyaz.XGrid
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents HL_Cari3 As HL_LISTE
    ''' <summary>
    ''' TbTarih1 and TbTarih2 are the third pair of eyaz.TbTarih fields, after Ttextbox1 and
    ''' Ttextbox2 and then Ttextbox3 and Ttextbox4, which makes six fields of that type.
    ''' </summary>
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents CbM_Sat2 As eyaz.CbMs
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CbM_Sat3 As eyaz.CbMs
    ''' <summary>
    ''' HL_Cari2 is declared after HL_Cari3. Field order has no effect on layout, tab order or event
    ''' wiring, which come from control properties and the order in which controls are added.
    ''' </summary>
    Friend WithEvents HL_Cari2 As HL_LISTE

End Class
