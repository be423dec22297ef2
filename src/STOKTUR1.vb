Imports eyaz.eyazdll4

''' <summary>Stok Alt Grupları (1): a KOD_TANIM card of stoktur1.</summary>
Public Class STOKTUR1
    Inherits KOD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "stoktur1"
        BASLIK = "Stok Alt Grupları (1)"
        ARAMA = "STOKTUR1_Y"
        Alanlar.Add({"a_gid", "Ana Grup No", "N"})
        Sabitler.Add("a_akpas", 1)
        Sabitler.Add("a_bloke", 0)
    End Sub
End Class
