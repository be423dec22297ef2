Imports eyaz.eyazdll4

''' <summary>
''' Stok Yeterlilik Seviyesi: the stock of each warehouse that has fallen below its minimum level
''' (stokdeg), with what is missing up to the minimum and up to the maximum, the amounts that a
''' transfer between warehouses would have to cover.
''' </summary>
Public Class Rapor_Depotrans2
    Inherits LISTE_RAPOR

    Public Sub New()
        MyBase.New()
        BASLIK = "Stok Yeterlilik Seviyesi"
        TARIHLI = False
        ACILISTA_LISTELE = True
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Depo Kodu", "dkod", 80)
        Kolon(1, "Depo Adı", "dadi", 140)
        Kolon(2, "Stok Kodu", "skod", 100)
        Kolon(3, "Stok Adı", "sadi", 180)
        Kolon(4, "Kalan", "a_kalan", 80, "##,##0.###")
        Kolon(5, "Min.Stok", "a_minstok", 80, "##,##0.###")
        Kolon(6, "Max.Stok", "a_maxstok", 80, "##,##0.###")
        Kolon(7, "Min. İçin Eksik", "mineksik", 90, "##,##0.###")
        Kolon(8, "Max. İçin Eksik", "maxeksik", 90, "##,##0.###")
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        SQL = "SELECT A.a_kod AS dkod, A.a_adi AS dadi, S.a_kod AS skod, S.a_adi AS sadi, D.a_kalan, D.a_minstok, D.a_maxstok,"
        SQL &= " D.a_minstok - ISNULL(D.a_kalan, 0) AS mineksik, ISNULL(D.a_maxstok, 0) - ISNULL(D.a_kalan, 0) AS maxeksik"
        SQL &= " FROM " & KUL.tfrm & "stokdeg AS D"
        SQL &= " INNER JOIN " & KUL.tfrm & "stok AS S ON D.a_id = S.a_id"
        SQL &= " INNER JOIN " & KUL.tfrm & "ambar AS A ON D.a_ambid = A.a_id"
        SQL &= " WHERE D.a_minstok > 0 AND ISNULL(D.a_kalan, 0) < D.a_minstok"
        SQL &= " ORDER BY A.a_kod, S.a_kod"
        Return SQL
    End Function
End Class
