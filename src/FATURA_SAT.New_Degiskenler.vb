' Holds the class constructor, which runs the designer's InitializeComponent, and the per-instance
' fields with their starting values.
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils.AccessibleNameUtils

Partial Public Class FATURA_SAT
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Dim H_ARA As Boolean = False
    Dim TAB_IZIN As Boolean = False
    Dim KDV_TEV_SINIR As Double = 0
    Dim FIYAT_DEGISIM_SATIS As Boolean = False
    Dim Test As Long = 0
    Dim SW As Boolean = False
    Dim CSW As Boolean = False
    Dim Irsaliye_Fiyat_Degisim As Integer = 0
    Dim BASAMAK As Integer = 2
    ''' <summary>
    ''' Field initializers run before the constructor body, so this empty table and the TSAY
    ''' instance already exist when InitializeComponent runs.
    ''' </summary>
    Dim tablo As New DataTable
    Dim TSAY As New eyaz.eyazdll4.max_id
    Dim SatirKontrol As String = ""

    Dim PUAN As Boolean = False
    Dim PPUAN As Double = 0.0
    Dim PUANYER As Long = 0
    Dim PYTL As Double = 0.0
    Dim KPUAN As Double = 0.0
    Dim eskibrmfiy As Double = 0.0
    Dim eskiMik As Double = 0.0

End Class
