' Holds part of the state of a Windows Forms form as fields, with no methods. Because the class is
' Partial, other parts of CARI can read and set all of them, and any code holding the form can set
' the Public ones. The controls mix standard WinForms types, DevExpress editors and tab pages, and
' date boxes from the eyaz namespace. A compile-time column list and twenty-seven public strings
' sit beside them. No call order is set here, so each field holds its type's default until some
' code assigns it.
Imports System.Data.SqlClient
Imports eyaz
Imports ELisansExtensions
Partial Public Class CARI
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Private, so only code inside CARI can change it. Being an Integer field, it starts at 0
    ''' until assigned.
    ''' </summary>
    Private TabAdi As Integer
    ''' <summary>
    ''' Public Boolean flags start as False. Outside code can set them before or after the form is
    ''' shown, and nothing here checks when that happens.
    ''' </summary>
    Public ekleGelsin As Boolean
    Public SW As Boolean
    ''' <summary>
    ''' These four DataTable fields are Nothing until some code assigns a table. Any code that reads
    ''' Rows or Columns from them must run after that assignment, or it throws a
    ''' NullReferenceException.
    ''' </summary>
    Public tbl_eleman As DataTable
    Public tbl_ozelgun As DataTable
    Public tbl_banka As DataTable
    Public tbl_gorusme As DataTable
    ''' <summary>
    ''' Both strings are Nothing, not empty, until assigned. Concatenating Nothing with &amp; yields
    ''' an empty string, but calling a method on it, such as Trim, throws.
    ''' </summary>
    Public EVRAK_KLASORU As String
    Public TABLO As String

    ''' <summary>
    ''' WithEvents lets methods with a matching Handles clause receive this control's events. If
    ''' another control object is assigned to one of these fields, those handlers detach from the
    ''' old object and attach to the new one. Friend makes the controls reachable from anywhere in
    ''' the same assembly.
    ''' </summary>
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TabPage10 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button35 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button34 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button33 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button37 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DGV3 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Button38 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents D_GRUP As System.Windows.Forms.TextBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Button40 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button39 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents D_ACIKLAMA As System.Windows.Forms.TextBox
    Friend WithEvents D_ORJINAL As System.Windows.Forms.TextBox
    ''' <summary>
    ''' D_TARIH, TbTarih1, TbTarih2 and TbTarih4 use the eyaz.TbTarih type rather than a standard
    ''' WinForms control.
    ''' </summary>
    Friend WithEvents D_TARIH As eyaz.TbTarih
    Friend WithEvents D_BELGENO As System.Windows.Forms.TextBox
    Friend WithEvents D_ARSIV As System.Windows.Forms.TextBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Button41 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button42 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents D_ADI As System.Windows.Forms.TextBox
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Button36 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents L_CARI_DURUM As System.Windows.Forms.Label
    Friend WithEvents ComboBox21 As System.Windows.Forms.ComboBox
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage11 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox72 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox71 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox68 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox67 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox66 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox79 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox78 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox77 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox76 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox75 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox74 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox73 As System.Windows.Forms.TextBox
    Friend WithEvents TbTarih4 As eyaz.TbTarih
    Friend WithEvents TextBox85 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox84 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox83 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label

    ''' <summary>
    ''' The column names are joined with &amp; and line continuations. Because this is a Const, the
    ''' joining happens at compile time, and the text cannot change at run time. The text starts
    ''' with a space and has no trailing comma. When it is appended straight after other text, the
    ''' space keeps the first name apart from that text, and the text that follows it must supply
    ''' its own separator. Adding a column means inserting its name with a comma between neighbours,
    ''' since a missing comma fuses two names into one token.
    ''' </summary>
    Public Const ALANLAR As String = " a_id, a_kod, a_adi, a_ilgili, a_unvan1, a_unvan2, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fgsm, a_fistel1, a_fistel2, a_fgsm2, a_fsehir, a_femail, a_fweb, " & _
            " a_vn, a_vd, a_htur, a_hgrp, a_risklim, a_risk, a_iskmeb, a_iskoran, a_ack, a_barkod, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bakiye, a_bakiyetur, a_bbakiye, a_abakiye, a_aadi, a_ack2," & _
            " a_grup1, a_grup2, a_grup3, a_issicno, a_issicaltar, a_hpid, a_hpidsat, a_vguna, a_vguns, a_puan , a_dborc, a_dalacak, a_perid, a_seviye, a_sevnot, a_dborcvadetar, a_dalacakvadetar, a_ayvadeor, a_akpas," & _
            " a_kef1_tck, a_kef1_adi, a_kef1_tlf, a_kef1_gsm, a_kef1_adr1, a_kef1_adr2, a_kef1_adr3, a_kef2_tck, a_kef2_adi, a_kef2_tlf, a_kef2_gsm, a_kef2_adr1, a_kef2_adr2, a_kef2_adr3," & _
            " a_kef1_baba ,a_kef1_ana, a_kef1_dyer, a_kef1_dtar, a_kef2_baba ,a_kef2_ana, a_kef2_dyer, a_kef2_dtar, a_aonk, a_aon, a_son, a_sonk, a_ogrup1, a_ogrup2, a_ogrup3, a_ogrup4, a_fpkod, a_fulke, " & _
            " a_mahid, a_crisklim, a_crisk, a_srisklim, a_srisk, a_subeid, a_csifre, a_toprisklim, a_tckimlik, a_serino, a_baba, a_ana, a_dogyer, a_dogtar, a_kangr, a_dini, a_uyruk, a_ili, a_ilce, a_mahalle, a_cilt, a_aile," & _
            " a_cuzdan, a_veryer, a_versebeb, a_vertar, a_ref_cari_id,a_puancarp"
    ''' <summary>
    ''' Twenty-seven separate public strings, numbered 01 to 27, are all Nothing until assigned.
    ''' Each one is its own field, not an array element, so code must name each field to set or read
    ''' it.
    ''' </summary>
    Public XL_COMBO4_ITEM01 As String
    Public XL_COMBO4_ITEM02 As String
    Public XL_COMBO4_ITEM03 As String
    Public XL_COMBO4_ITEM04 As String
    Public XL_COMBO4_ITEM05 As String
    Public XL_COMBO4_ITEM06 As String
    Public XL_COMBO4_ITEM07 As String
    Public XL_COMBO4_ITEM08 As String
    Public XL_COMBO4_ITEM09 As String
    Public XL_COMBO4_ITEM10 As String
    Public XL_COMBO4_ITEM11 As String
    Public XL_COMBO4_ITEM12 As String
    Public XL_COMBO4_ITEM13 As String
    Public XL_COMBO4_ITEM14 As String
    Public XL_COMBO4_ITEM15 As String
    Public XL_COMBO4_ITEM16 As String
    Public XL_COMBO4_ITEM17 As String
    Public XL_COMBO4_ITEM18 As String
    Public XL_COMBO4_ITEM19 As String
    Public XL_COMBO4_ITEM20 As String
    Public XL_COMBO4_ITEM21 As String
    Public XL_COMBO4_ITEM22 As String
    Public XL_COMBO4_ITEM23 As String
    Public XL_COMBO4_ITEM24 As String
    Public XL_COMBO4_ITEM25 As String
    Public XL_COMBO4_ITEM26 As String
    Public XL_COMBO4_ITEM27 As String
    ''' <summary>
    ''' TAB_IZIN starts as False and RENKLENDIR as Nothing. Both stay that way until some code
    ''' assigns them.
    ''' </summary>
    Public TAB_IZIN As Boolean
    Public RENKLENDIR As String
End Class
