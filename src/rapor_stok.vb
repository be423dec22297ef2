' Declares the controls of a Windows Forms window: text, combo and check boxes, DevExpress
' buttons, panels, group boxes, custom list and date controls, and a context menu with its items.
' Each control field is Friend WithEvents, so methods of the class can bind to them with Handles,
' and other code in the same assembly can reach them. The Imports lets DevExpress.XtraEditors
' types be written without their namespace, though the button declarations below still spell it
' out in full.
Imports DevExpress.XtraEditors
Partial Public Class rapor_stok
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These public strings start as Nothing, not an empty string, until something assigns them.
    ''' Comparing one with "" using = treats Nothing as equal, but calling a member such as Length
    ''' on it throws.
    ''' </summary>
    Public r_dosya As String
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls. Assigning a new instance to one of
    ''' these fields moves the handlers from the old control to the new one, and setting it to
    ''' Nothing detaches them.
    ''' </summary>
    Friend WithEvents SGruplar1 As SGruplar
    ''' <summary>
    ''' Friend makes these controls visible to any code in the same assembly but not outside it,
    ''' unlike the Public r_dosya string above.
    ''' </summary>
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents Label2 As Label
    ''' <summary>
    ''' The buttons are DevExpress SimpleButton instances, which raise Click like standard buttons,
    ''' so Handles clauses on Click work the same way for them.
    ''' </summary>
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents YAZAR As HL_LISTE
    Friend WithEvents YAYINCI As HL_LISTE
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Declaring the ToolStripMenuItem fields does not put them in CMS1; an item shows in this menu
    ''' only after it is added to the strip's Items collection.
    ''' </summary>
    Friend WithEvents CMS1 As ContextMenuStrip
    Friend WithEvents DepoTransferHareketleriToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StokYeterlilikSeviyesiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÇıkışToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents Label78 As Label
    Friend WithEvents CbM_Sube As eyaz.CbMs
    Friend WithEvents CB_IS_SUBE As ComboBox
    Friend WithEvents Label16 As Label
    Friend WithEvents CbMs1 As eyaz.CbMs
    ''' <summary>
    ''' Field order does not set layout or tab order; those come from TabIndex and the order in
    ''' which controls are added to a Controls collection.
    ''' </summary>
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents Islem_Goren_Stok As ToolStripMenuItem
    Friend WithEvents CbMs2 As eyaz.CbMs
    Friend WithEvents Label17 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PNL_YazarYayin As Panel
    Friend WithEvents CBM_Depo As eyaz.CbMs
    Friend WithEvents Pnl_Doviz As Panel
    Friend WithEvents CB_Doviz As ComboBox
    Friend WithEvents Label18 As Label
    Friend WithEvents CHB_Doviz As CheckBox
    Friend WithEvents CB_Durum As ComboBox
    Friend WithEvents Label19 As Label
    Friend WithEvents DepoİstekYönetimRaporlarıToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CB_Uretim As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents cmbStkBrm As ComboBox
    Friend WithEvents Label21 As Label
    ''' <summary>
    ''' Being Private and without WithEvents, components cannot be reached from other classes and
    ''' cannot be the target of a Handles clause.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents ComboBox7 As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents Label15 As Label
    ''' <summary>
    ''' Like every control field here, this starts as Nothing until an instance is assigned, so
    ''' touching it earlier throws NullReferenceException.
    ''' </summary>
    Friend WithEvents ComboBox10 As ComboBox
End Class
