' Constructs the form through InitializeComponent, releases its component container on disposal,
' and keeps public fields with preset defaults that other code can read or set on an instance.
Imports eyaz.eyazdll4
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraTreeList.Columns

Imports System.Data.Odbc
Imports EyazWorks
Partial Public Class FATURA_SAT_BAR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent runs when the form is constructed, so its controls exist once New
    ''' returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal, not when disposing is False.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base Form cleanup runs in both cases.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    Public H_ARA As Boolean = False
    Public CARI As Long = 1
    Public KASA As Long = 0
    Public BANKA As Long = 0
    Public TAB_IZIN As Boolean = False
    Public KDV_TEV_SINIR As Double = 0
    Public FIYAT_DEGISIM_SATIS As Boolean = False
    Public Test As Long = 0
    Public SW As Boolean = False

    Public CSW As Boolean = False
    Public Irsaliye_Fiyat_Degisim As Integer = 0
    Public BASAMAK As Integer = 2
    Dim tablo As New DataTable
    Private TSAY As New max_id
    Public SatirKontrol As String = ""
    Public PUAN As Boolean = False
    Public PPUAN As Double = 0.0
    Public PUANYER As Long = 0
    Public PYTL As Double = 0.0
    Public KPUAN As Double = 0.0

    Public WithEvents TextBox9 As System.Windows.Forms.TextBox
End Class
