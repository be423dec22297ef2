' Declares the controls and public fields of a Windows Forms form. The controls are standard
' WinForms text boxes, check boxes, combo boxes, labels, a progress bar and a tab control with
' three pages, plus DevExpress SimpleButton buttons. Each control sits in a Friend WithEvents
' field, so any procedure with a matching Handles clause is wired to its events. The Public fields
' hold plain state that any code holding the form can read or set.
Imports eyaz.ABM
Partial Public Class FIYAT_DUZELT
    Inherits System.Windows.Forms.Form

    'REQUIRED BY THE WINDOWS FORM DESIGNER
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means that assigning a new control to a field detaches Handles-clause handlers
    ''' from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The buttons are DevExpress.XtraEditors types rather than WinForms buttons, so the project
    ''' must reference that library.
    ''' </summary>
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Button10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

    ''' <summary>
    ''' Public String fields start as Nothing until some code assigns them.
    ''' </summary>
    Public G_AIF As String
    Public G_SIF As String

    ''' <summary>
    ''' Holds a reference to a grid cell, not a copy, so changes made through it reach the cell
    ''' itself; it is Nothing until assigned.
    ''' </summary>
    Public H_Hucre As DataGridViewCell
    Public sw1 As Boolean

    Public DEGISEN_DEGER As String

    ''' <summary>
    ''' These Booleans all start False, and nothing here keeps them mutually exclusive, so code that
    ''' sets one must clear the others itself if only one may be true.
    ''' </summary>
    Public CX_LIFO As Boolean
    Public CX_FIFO As Boolean
    Public CX_ORTA As Boolean
    Public CX_YURORTA As Boolean
    Public CX_URETIM As Boolean
    ''' <summary>
    ''' SW is a field separate from sw1, and like it starts False.
    ''' </summary>
    Public SW As Boolean
End Class
