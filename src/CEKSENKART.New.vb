' Holds public state fields for a Windows form, builds its designer controls in the constructor,
' and releases the designer component container on disposal.
Imports eyaz
Imports eyaz.eyazdll4
Imports DevExpress.XtraEditors
Imports System.Resources
Imports DevExpress.Utils
Partial Public Class CEKSENKART
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public SW As Boolean = False
    Public TAB_IZIN As Boolean = False
    Public ISTUR As Long = 0
    Public KRTID As Long = 0
    Public BRDID As Long = 0
    Public BRD_D_I As String = "D"
    Public XBORCLUSU As String = ""
    Public XCARID As Long = 0
    Public XISLEM As String = ""
    Public XTCNO As String = ""
    Public XVDAIRE As String = ""
    Public XVNOSU As String = ""
    ''' <summary>
    ''' A new CCARD instance is created with every form instance.
    ''' </summary>
    Public CHK As New eyaz.eyazdll4.CCARD

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are disposed only on an explicit Dispose call, and only when the
            ' container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base cleanup still runs even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
