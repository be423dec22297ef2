' Declares the control fields and one shared cell reference for a partial Windows Forms form
' class. Most fields are WithEvents, so a method of the class can attach to their events with
' Handles clauses. Assigning a new control to such a field moves those handlers from the old
' control to the new one.
Imports eyaz
Imports MySql.Data.MySqlClient
Partial Public Class DEPISTEK_ONAY
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public and not WithEvents, so code outside the form can read or replace this grid cell
    ''' reference. It is Nothing until something assigns it, so readers must check before use.
    ''' </summary>
    Public H_Hucre As DataGridViewCell

    Friend WithEvents S_Combo As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents ComboBox6 As ComboBox
    ''' <summary>
    ''' These date fields use the eyaz TbTarih type rather than a standard WinForms control, so
    ''' their members come from that library.
    ''' </summary>
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents TbTarih4 As eyaz.TbTarih
    Friend WithEvents TbTarih3 As eyaz.TbTarih
    Friend WithEvents CC_Combo As ComboBox
    Friend WithEvents Label19 As Label
    Friend WithEvents GG_Combo As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents SS_Combo As ComboBox
    Friend WithEvents Label21 As Label
    Friend WithEvents MinimumStokSeviyesineGöreÖneriOluşturToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SatışToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÇıkışMiktarlarınaGöreÖneriOluşturToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GroupBox3 As GroupBox
    ''' <summary>
    ''' The buttons are DevExpress SimpleButton controls, so their properties and events follow that
    ''' library rather than the WinForms Button class.
    ''' </summary>
    Friend WithEvents Button12 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TbTarih6 As eyaz.TbTarih
    Friend WithEvents Label13 As Label
    Friend WithEvents TbTarih5 As eyaz.TbTarih
    Friend WithEvents Label12 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents DGV3 As DataGridView
    Friend WithEvents DGV2 As DataGridView
    Friend WithEvents Button9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TbTarih7 As eyaz.TbTarih
    Friend WithEvents Label10 As Label
    Friend WithEvents Button11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button14 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button15 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button23 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents Label23 As Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label18 As Label
    Friend WithEvents PDASevkleriAktarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label25 As Label
    ''' <summary>
    ''' CbMsCD and CbMsGD use the eyaz CbMs type, declared WithEvents like the other controls.
    ''' </summary>
    Friend WithEvents CbMsCD As eyaz.CbMs
    Friend WithEvents CbMsGD As eyaz.CbMs

    ''' <summary>
    ''' This private container conventionally holds components that the form releases on disposal.
    ''' It stays Nothing until something in the class creates it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declaring these tab pages before TabControl1 does not decide which control contains them.
    ''' That depends on how the pages are added at run time.
    ''' </summary>
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Label3 As Label
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TabControl1 As TabControl
End Class
