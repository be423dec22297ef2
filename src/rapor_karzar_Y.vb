Imports eyaz.eyazdll4

''' <summary>
''' The rows of the profit and loss tables (malitablo, a_tur 1) to pick one for a formula: a
''' double click (or Seç) hands its code, id and name back in KOD, ID and ADI and hides the list.
''' </summary>
Public Class rapor_karzar_Y
    Inherits LISTE_RAPOR

    Public KOD As String = ""
    Public ID As String = ""
    Public ADI As String = ""

    Friend WithEvents B_SEC As New DevExpress.XtraEditors.SimpleButton With {.Text = "Seç", .Location = New Point(396, 33), .Size = New Size(90, 27), .Anchor = AnchorStyles.Top Or AnchorStyles.Right}

    Public Sub New()
        MyBase.New()
        BASLIK = "Kar Zarar Tablo Satırları"
        TARIHLI = False
        ACILISTA_LISTELE = True
        Panel1.Controls.Add(B_SEC)
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Tablo", "tablo", 150)
        Kolon(1, "Kodu", "a_kod", 100)
        Kolon(2, "Adı", "a_adi", 250)
        Kolon(3, "Türü", "a_hestur", 80)
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        SQL = "SELECT T.a_id, T.a_kod, T.a_adi, T.a_hestur, M.a_adi AS tablo"
        SQL &= " FROM " & KUL.tfrm & "malitablo AS T LEFT OUTER JOIN " & KUL.tfrm & "malitablomas AS M ON T.a_mid = M.a_id"
        SQL &= " WHERE T.a_tur = 1 ORDER BY M.a_adi, T.a_kod"
        Return SQL
    End Function

    Private Sub B_SEC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_SEC.Click
        If DGV1.Rows.Count = 0 OrElse DGV1.CurrentCell Is Nothing Then Exit Sub
        KOD = DGV1.X_NULA(DGV1.CurrentCell.RowIndex, "a_kod")
        ID = DGV1.X_NULA(DGV1.CurrentCell.RowIndex, "a_id")
        ADI = DGV1.X_NULA(DGV1.CurrentCell.RowIndex, "a_adi")
        Me.Visible = False
    End Sub

    Private Sub DGV1_XGrid_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DGV1.XGrid_DoubleClick
        B_SEC_Click(sender, e)
    End Sub
End Class
