' Declares a Windows Forms form's controls as WithEvents fields, using standard WinForms controls,
' DevExpress buttons and two Tsayi controls from the imported eyaz namespace. It also declares
' public state for other code to set and read: two DataTables, a flag, a table name and a constant
' column list.
Imports eyaz

Partial Public Class BANKA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing here assigns this container, so it holds Nothing until some code creates it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class attach to these controls with Handles clauses, and
    ''' reassigning a field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents KKON As Label
    Friend WithEvents K_ID As Label
    ''' <summary>
    ''' The action buttons are DevExpress SimpleButton controls, not standard WinForms buttons, so
    ''' their properties and events follow that library.
    ''' </summary>
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_ARA As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_BUL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_YENI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label51 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Tsayi2 As eyaz.Tsayi
    Friend WithEvents Tsayi1 As eyaz.Tsayi
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Button32 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label

    ''' <summary>
    ''' Both tables start as Nothing, so any reader must expect Nothing until some code assigns
    ''' them.
    ''' </summary>
    Public DB_EXT_TL As DataTable
    Public DB_EXT_DOV As DataTable
    ''' <summary>
    ''' A Boolean field starts as False until set.
    ''' </summary>
    Public SW As Boolean
    ''' <summary>
    ''' A String field starts as Nothing, not as an empty string.
    ''' </summary>
    Public TABLO As String
    ''' <summary>
    ''' The leading space and comma separators let the list be concatenated straight after a keyword
    ''' such as SELECT; the space before one comma is harmless in SQL.
    ''' </summary>
    Public Const ALANLAR As String = " a_id, a_kod, a_adi, a_skod, a_sadi, a_tur, a_abakiye, a_bbakiye, a_bakiye, a_bakiyetur, a_hpid, a_hpidmas, a_hpidhd, a_tekor, a_takor, a_serkdv, a_hesgun, a_maxtaksay , a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_dborc, a_dalacak, a_secenek, a_ilgili, a_gsm, a_tel, a_fax, a_adres, a_iban, a_isldov, a_bnkid, a_subid, a_sube_id, a_dbnkkor, a_hpidtahcek, a_hpidtahsen, a_hpidtemcek, a_hpidtemsen, a_hpidverilencek, a_akpas"
End Class
