' Declares the state of a Windows Forms form: the controls it holds, among them tab pages, group
' boxes, panels, combo boxes, text boxes and grids, plus a few flags, counters and cached values
' kept between its methods. The controls mix standard WinForms types with DevExpress SimpleButton
' buttons. Each control sits in a Friend WithEvents field, so event handlers elsewhere in the
' partial class can attach to it through Handles clauses. The plain fields at the end start at
' their language defaults, so code that reads them depends on some earlier step having assigned
' them.
Imports DevExpress.XtraEditors.Controls

Partial Public Class TEKLIFLER
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets other code in the same assembly reach each control directly. WithEvents lets a
    ''' method declare a clause such as Handles TabPage1.Click instead of wiring the handler with
    ''' AddHandler. Assigning a new object to such a field moves those Handles bindings from the old
    ''' object to the new one.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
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
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button12 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents BFis_Kaydet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Button14 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FTUR As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Ldegis As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Button23 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents sg1 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Button15 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Button16 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents V_SQL As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' DG3, DG4 and DG5 use the older System.Windows.Forms.DataGrid, not DataGridView. They bind
    ''' through DataSource and DataMember and format their columns through TableStyles, so code
    ''' written against DataGridView rows and cells does not apply to them.
    ''' </summary>
    Friend WithEvents DG3 As System.Windows.Forms.DataGrid
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents Button18 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button19 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents DG4 As System.Windows.Forms.DataGrid
    Friend WithEvents Button21 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents TEKDET As System.Windows.Forms.GroupBox
    Friend WithEvents DG5 As System.Windows.Forms.DataGrid
    Friend WithEvents Button24 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button25 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button26 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Despite its name, Label29 is a LinkLabel, the same type as LinkLabel1, so it can raise
    ''' LinkClicked. A handler for it has to use that type's events, not those of a plain Label.
    ''' </summary>
    Friend WithEvents Label29 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel

#Region "DEGISKENLER"
    ''' <summary>
    ''' In VB.NET a single As clause types every name in the list, so CSW, SW and TAB_IZIN are all
    ''' Boolean and each starts as False.
    ''' </summary>
    Public CSW, SW, TAB_IZIN As Boolean
    ''' <summary>
    ''' Long is a 64-bit signed integer. TEST starts at 0, and because it is Public, any code
    ''' holding a reference to the form can set it.
    ''' </summary>
    Public TEST As Long
    ''' <summary>
    ''' Dim at class level makes the field Private to this class. KDV_TEV_SINIR starts at 0.0 until
    ''' something assigns it.
    ''' </summary>
    Dim KDV_TEV_SINIR As Double
    ''' <summary>
    ''' BASAMAK is a Public 32-bit Integer that starts at 0, so any caller with a reference to the
    ''' form can set it before the form's own code reads it.
    ''' </summary>
    Public BASAMAK As Integer
    ''' <summary>
    ''' DovizDataTable starts as Nothing, so reading its Rows or Columns before it is assigned
    ''' throws a NullReferenceException.
    ''' </summary>
    Dim DovizDataTable As System.Data.DataTable
    ''' <summary>
    ''' eskibrmfiy and eskiMik are private Doubles that start at 0.0. As binary floating point they
    ''' hold fractions inexactly, so an equality test against a computed amount can fail on rounding
    ''' alone; for example, 0.1 + 0.2 does not equal 0.3 exactly.
    ''' </summary>
    Dim eskibrmfiy As Double
    Dim eskiMik As Double
#End Region

End Class
