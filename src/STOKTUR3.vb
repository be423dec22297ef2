' Sets up a KOD_TANIM card over stoktur3, with the same a_akpas and a_bloke constants as the other
' stoktur cards.
Imports eyaz.eyazdll4

''' <summary>Stok Alt Grupları (3): a KOD_TANIM card of stoktur3.</summary>
Public Class STOKTUR3
    Inherits KOD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "stoktur3"
        BASLIK = "Stok Alt Grupları (3)"
        ARAMA = "STOKTUR3_Y"
        ' Three numeric fields hold the main, sub and sub (2) group numbers that the labels name
        ' for each row.
        Alanlar.Add({"a_gid", "Ana Grup No", "N"})
        Alanlar.Add({"a_gid1", "Alt Grup No", "N"})
        Alanlar.Add({"a_gid2", "Alt Grup (2) No", "N"})
        Sabitler.Add("a_akpas", 1)
        Sabitler.Add("a_bloke", 0)
    End Sub
End Class
