' Constructs the form through the designer's InitializeComponent, releases the designer component
' container before the base form on explicit disposal, and declares a button plus form-level
' tables, flags and counters shared by the rest of the class.
Partial Public Class FATURA_AL
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call, not during
        ' finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents Button2 As DevExpress.XtraEditors.SimpleButton

    Dim tablo As New DataTable
    Dim tblode As New DataTable
    Dim TSAY As New eyaz.eyazdll4.max_id
    Dim H_ARA As Boolean = False
    Dim BASAMAK As Integer = 2
    Dim TAB_IZIN As Boolean = False
    Public FIYAT_DEGISIM_SATIS As Boolean = False
    Dim Irsaliye_Fiyat_Degisim As Integer = 0
    Dim SW As Boolean = False
    Dim CSW As Boolean = False
    Dim Test As Long = 0
    Public SatirKontrol As String = ""
End Class
