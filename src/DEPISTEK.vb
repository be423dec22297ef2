' Declares part of the DEPISTEK window class: a public grid-cell reference, a private component
' container, and WithEvents fields for its controls. The controls mix standard WinForms types with
' DevExpress SimpleButtons and an XGrid from the eyaz namespace. Because the class is Partial,
' these fields join the other parts of DEPISTEK when compiled, so methods written there can use
' them by name.
Imports MySql.Data.MySqlClient
Imports eyaz.Lannolix
Imports eyaz

Partial Public Class DEPISTEK
    Inherits System.Windows.Forms.Form

#Region "VARIABLES"

    ''' <summary>
    ''' H_Hucre starts as Nothing and is Public, so code outside this form can set or replace it;
    ''' check it for Nothing before reading its value.
    ''' </summary>
    Public H_Hucre As DataGridViewCell
    ''' <summary>
    ''' WithEvents lets methods anywhere in this partial class attach to these controls' events with
    ''' Handles clauses. Assigning a new control to one of these fields moves those handlers onto
    ''' the new control. Friend access means any code in the same assembly can also read or replace
    ''' them.
    ''' </summary>
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XGrid4 As eyaz.XGrid
    Friend WithEvents ComboBox21 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' RadioButton1x, RadioButton2x and RadioButton3x are separate fields from RadioButton1 and
    ''' RadioButton2 further down, so code must use the exact suffixed name to reach the intended
    ''' button.
    ''' </summary>
    Friend WithEvents RadioButton3x As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2x As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1x As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' components is Private, so only this class can add to or dispose of what it holds. It stays
    ''' Nothing until something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The order of these declarations does not decide which control sits inside which. TabPage1
    ''' and TabPage2 only appear in TabControl1 once they are added to its TabPages collection.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like every field named Button here, this one is a DevExpress SimpleButton, not a
    ''' System.Windows.Forms.Button. Code that expects the WinForms Button type will not accept it.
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
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' KKON and K_ID are Labels, so their Text is always a String. Parse it before any numeric use.
    ''' </summary>
    Friend WithEvents KKON As System.Windows.Forms.Label
    Friend WithEvents Button10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents K_ID As System.Windows.Forms.Label
    Friend WithEvents Button11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Button13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' BFis_Kaydet is also a DevExpress SimpleButton, even though its name does not follow the
    ''' ButtonN pattern.
    ''' </summary>
    Friend WithEvents BFis_Kaydet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents FTUR As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Ldegis As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Button23 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Button20 As DevExpress.XtraEditors.SimpleButton

#End Region

End Class
