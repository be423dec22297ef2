' Declares a Windows Forms window built mostly from DevExpress buttons, standard labels, text
' boxes, check boxes, panels and a two-page tab control. Each control is held in a Friend
' WithEvents field, and a public constant holds a reusable column list for SQL text. None of the
' code here runs anything: the fields stay Nothing until assigned, and no event handlers appear.
Imports eyaz
Imports MySql.Data.MySqlClient
Imports eyazSQL
Imports System.Net.Mail
Imports EyazWorks
Imports ELisansController

Partial Public Class KASA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' IContainer is the usual Windows Forms holder for non-visual components, so they can be
    ''' disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach handlers to these controls, and assigning a new
    ''' control to a field moves those handlers to the new instance. Friend access lets any code in
    ''' the same assembly reach the controls.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents KKON As System.Windows.Forms.Label
    Friend WithEvents K_ID As System.Windows.Forms.Label
    ''' <summary>
    ''' These buttons are DevExpress SimpleButton controls, not System.Windows.Forms.Button, so
    ''' their appearance and properties follow the DevExpress editors library.
    ''' </summary>
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_ARA As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_BUL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_YENI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents MUH_L2 As System.Windows.Forms.Label
    Friend WithEvents MUH_TEXT As System.Windows.Forms.TextBox
    Friend WithEvents MUH_BUT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MUH_L1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Button14 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button15 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button17 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' These are labels rather than text boxes, so any values placed in them can only be read by
    ''' the user, not edited.
    ''' </summary>
    Friend WithEvents H_BTUR As System.Windows.Forms.Label
    Friend WithEvents H_ALACAK As System.Windows.Forms.Label
    Friend WithEvents H_BORC As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents H_BAKIYE As System.Windows.Forms.Label
    Friend WithEvents V_SQL As System.Windows.Forms.TextBox
    Friend WithEvents Button28 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button29 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel

    ''' <summary>
    ''' The column list starts and ends with a space, so it can be joined straight between SQL
    ''' keywords. For example, "SELECT" &amp; ALANLAR &amp; "FROM t" gives "SELECT a_id, … a_sube_id
    ''' FROM t" with all twelve columns. As a Const, its value is fixed at compile time in every
    ''' assembly that uses it.
    ''' </summary>
    Public Const ALANLAR As String = " a_id, a_kod, a_adi, a_bakiye, a_bakiyetur, a_bbakiye, a_abakiye, a_hpid, a_dborc, a_dalacak, a_isldov, a_sube_id "

End Class
