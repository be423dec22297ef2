' Declares fields of a Windows Forms form: controls held in WithEvents variables, plus public and
' private values with no initializer, so numbers start at zero, flags at False and object
' references at Nothing until something assigns them.
Imports System.Data.SqlClient
Imports System.Math
Imports DevExpress.XtraBars.Docking2010.Customization
Imports Microsoft.Win32
Imports DevExpress.XtraEditors.Repository
Imports System.Transactions
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors.Linq

Partial Public Class SIPARIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public, so code outside the form can read or replace this grid cell reference; it stays
    ''' Nothing until assigned.
    ''' </summary>
    Public H_Hucre As DataGridViewCell

    Public H_ARA As Boolean

    ''' <summary>
    ''' WithEvents lets any method with a Handles clause naming these controls receive their events,
    ''' and assigning a new control to one of these variables moves those handlers to it.
    ''' </summary>
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBox4 As TextBox
    ''' <summary>
    ''' These buttons are DevExpress SimpleButton controls rather than WinForms Button, so their
    ''' members follow the DevExpress type even where the name says Button.
    ''' </summary>
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents KKON As Label
    Friend WithEvents Button10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents K_ID As Label
    Friend WithEvents Button11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Button12 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents BFis_Kaydet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Button14 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FTUR As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents Label30 As Label
    ''' <summary>
    ''' Public fields here act as state any holder of the form can read or set; Long, Integer and
    ''' Double fields start at 0 and Boolean fields at False.
    ''' </summary>
    Public Web_Sip_ID As Long
    Public Test As Long
    Public BASAMAK As Integer
    Public CSW As Boolean
    Public SW As Boolean
    ''' <summary>
    ''' Private, so only this class can change it; it stays 0 until set.
    ''' </summary>
    Private KDV_TEV_SINIR As Double
    Public SUREC As Boolean
    Public GelenIDD As Integer
    Private GTUR As Integer
    Private GID As Integer
    Public eb_sira As Long
    ''' <summary>
    ''' Reading rows or columns before a DataTable is assigned throws NullReferenceException.
    ''' </summary>
    Public tablo2 As DataTable
    Private eskibrmfiy As Double
    Private eskiMik As Double

End Class
