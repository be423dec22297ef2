' Holds part of a Windows form class: its date, selection and button controls, three public fields
' that start empty or false, and disposal that releases the designer's component container before
' the base form.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Partial Public Class CARI_BILGI
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Ttextbox2 As eyaz.TbTarih
    Friend WithEvents Ttextbox1 As eyaz.TbTarih
    Friend WithEvents CheckBox10 As CheckBox
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton

    Public H_Hucre As DataGridViewCell
    Public DEGISEN_DEGER As String = ""
    Public SW As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only when disposing is True, while the base Dispose runs
        ' in both cases.
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
