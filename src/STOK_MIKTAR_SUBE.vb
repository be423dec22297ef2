Imports eyaz.eyazdll4

''' <summary>
''' The quantities of one stock card (BUL_ID, by its id) summed over the warehouses of each
''' branch (ambar.a_subeid): what came in, what went out and what is left.
''' </summary>
Public Class STOK_MIKTAR_SUBE
    Inherits LISTE_RAPOR

    Private Stok_ID As Long = 0

    Public Sub New()
        MyBase.New()
        BASLIK = "Şube Stok Miktarları"
        TARIHLI = False
        ACILISTA_LISTELE = True
    End Sub

    ''' <summary>Picks the stock card whose branch quantities are listed.</summary>
    Public Sub BUL_ID(ByVal ID As Long)
        Stok_ID = ID
        If Me.Visible Then Listele()
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Şube", "sadi", 160)
        Kolon(1, "Giren", "a_giren", 90, "##,##0.###")
        Kolon(2, "Çıkan", "a_cikan", 90, "##,##0.###")
        Kolon(3, "Kalan", "a_kalan", 90, "##,##0.###")
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        Try
            Label4.Text = BASLIK & " : " & Trim(NULA(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_kod, a_adi FROM " & KUL.tfrm & "stok WHERE a_id = @ID", "@ID", Stok_ID), 0, "a_adi"))
        Catch ex As Exception
        End Try
        SQL = "SELECT ISNULL(S.a_adi, '') AS sadi, SUM(D.a_giren) AS a_giren, SUM(D.a_cikan) AS a_cikan, SUM(D.a_kalan) AS a_kalan"
        SQL &= " FROM " & KUL.tfrm & "stokdeg AS D"
        SQL &= " INNER JOIN " & KUL.tfrm & "ambar AS A ON D.a_ambid = A.a_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "sube AS S ON A.a_subeid = S.a_id"
        SQL &= " WHERE D.a_id = @ID"
        SQL &= " GROUP BY S.a_adi ORDER BY S.a_adi"
        Prm.AddRange({"@ID", Stok_ID})
        Return SQL
    End Function
End Class
