' Builds the transfer report from one query: Kolonlar binds each grid column to a name that the
' SELECT in Sorgu must return, and Sorgu adds to Prm the date bounds that its SQL refers to.
Imports eyaz.eyazdll4

''' <summary>
''' Depo Transfer Hareketleri: the lines of the warehouse transfers dated in the range, each
''' with the warehouse it left (the type 49 line) and the one it entered (its type 50 twin).
''' </summary>
Public Class Rapor_Depotrans
    Inherits LISTE_RAPOR

    Public Sub New()
        MyBase.New()
        BASLIK = "Depo Transfer Hareketleri"
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Tarih", "a_tarih", 80, "dd.MM.yyyy")
        Kolon(1, "İşlem Nosu", "a_kod", 90)
        Kolon(2, "Belge Nosu", "a_bno", 90)
        ' The stock columns are aliased skod and sadi because the a_kod name is already taken by
        ' M.a_kod, the transaction number.
        Kolon(3, "Stok Kodu", "skod", 100)
        Kolon(4, "Stok Adı", "sadi", 180)
        Kolon(5, "Miktar", "a_mik", 80, "##,##0.###")
        Kolon(6, "Çıkan Depo", "cdepo", 120)
        Kolon(7, "Giren Depo", "gdepo", 120)
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        SQL = "SELECT C.a_tarih, M.a_kod, M.a_bno, S.a_kod AS skod, S.a_adi AS sadi, C.a_mik, CA.a_adi AS cdepo, GA.a_adi AS gdepo"
        SQL &= " FROM " & KUL.tper & "stkhdet AS C"
        SQL &= " INNER JOIN " & KUL.tfrm & "stok AS S ON C.a_stok_id = S.a_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tper & "stkhmas AS M ON M.a_tur = C.a_tur AND M.a_id = C.a_id"
        ' The twin is matched by a_id and a_sira only, and the LEFT JOIN keeps a line that has no
        ' type 50 twin, leaving its Giren Depo empty.
        SQL &= " LEFT OUTER JOIN " & KUL.tper & "stkhdet AS G ON G.a_tur = 50 AND G.a_id = C.a_id AND G.a_sira = C.a_sira"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "ambar AS CA ON C.a_ambar_id = CA.a_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "ambar AS GA ON G.a_ambar_id = GA.a_id"
        ' The range is half-open: a line dated exactly at @T2 is left out.
        SQL &= " WHERE C.a_tur = 49 AND C.a_tarih >= @T1 AND C.a_tarih < @T2"
        SQL &= " ORDER BY C.a_tarih, C.a_id, C.a_sira"
        Prm.AddRange({"@T1", Ilk_Tarih(), "@T2", Son_Tarih()})
        Return SQL
    End Function
End Class
