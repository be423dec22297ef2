' Lists, read-only, the lot rows of a production record's entry and issue documents, each marked G
' or C. The caller sets GirisID and CikisID before listing. The overrides Kolonlar and Sorgu give
' LISTE_RAPOR its columns and its query with parameters, and ACILISTA_LISTELE lists the rows as
' soon as the window opens.
Imports eyaz.eyazdll4

''' <summary>
''' The lots of a production record: the lot rows (stokparti) of its stock entry document
''' (type 51, GirisID) and of its stock issue document (type 52, CikisID).
''' </summary>
Public Class STOK_LOT_GC
    Inherits LISTE_RAPOR

    ''' <summary>
    ''' GirisID picks the type 51 rows and CikisID the type 52 rows; both must be set before the
    ''' list runs.
    ''' </summary>
    Public GirisID As Long = 0
    Public CikisID As Long = 0

    Public Sub New()
        MyBase.New()
        BASLIK = "Üretim Lot Giriş / Çıkışları"
        TARIHLI = False
        ACILISTA_LISTELE = True
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "G/Ç", "gc", 40)
        Kolon(1, "Stok Kodu", "skod", 100)
        Kolon(2, "Stok Adı", "sadi", 180)
        Kolon(3, "Parti Numarası", "a_partino", 120)
        Kolon(4, "Lot Nosu", "a_lotno", 120)
        Kolon(5, "Giren", "a_giren", 80, "##,##0.###")
        Kolon(6, "Çıkan", "a_cikan", 80, "##,##0.###")
        Kolon(7, "Son Kul.Tar.", "a_sonkultar", 80, "dd.MM.yyyy")
        Kolon(8, "Açıklama", "a_ack", 150)
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        ' The flag comes from a_tur: 51 gives 'G', and the only other type the WHERE lets through,
        ' 52, gives 'C'.
        SQL = "SELECT CASE WHEN P.a_tur = 51 THEN 'G' ELSE 'C' END AS gc, S.a_kod AS skod, S.a_adi AS sadi,"
        SQL &= " P.a_partino, P.a_lotno, P.a_giren, P.a_cikan, P.a_sonkultar, P.a_ack"
        ' The LEFT JOIN keeps a lot row even when its stock card is missing; skod and sadi are
        ' then NULL.
        SQL &= " FROM " & KUL.tfrm & "stokparti AS P LEFT OUTER JOIN " & KUL.tfrm & "stok AS S ON P.a_stok_id = S.a_id"
        SQL &= " WHERE (P.a_tur = 51 AND P.a_id = @GIRIS) OR (P.a_tur = 52 AND P.a_id = @CIKIS)"
        ' Sorting by a_tur puts every entry row before the issue rows, each group in document line
        ' order.
        SQL &= " ORDER BY P.a_tur, P.a_sira"
        ' Parameters go into the list as alternating name and value pairs.
        Prm.AddRange({"@GIRIS", GirisID, "@CIKIS", CikisID})
        Return SQL
    End Function
End Class
