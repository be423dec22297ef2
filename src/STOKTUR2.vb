' Sets up a KOD_TANIM card over stoktur2, whose rows carry numeric main group and first sub group
' numbers.
Imports eyaz.eyazdll4

''' <summary>Stok Alt Grupları (2): a KOD_TANIM card of stoktur2.</summary>
Public Class STOKTUR2
    Inherits KOD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "stoktur2"
        BASLIK = "Stok Alt Grupları (2)"
        ARAMA = "STOKTUR2_Y"
        Alanlar.Add({"a_gid", "Ana Grup No", "N"})
        Alanlar.Add({"a_gid1", "Alt Grup No", "N"})
        ' Same a_akpas and a_bloke constants as the other stoktur cards.
        Sabitler.Add("a_akpas", 1)
        Sabitler.Add("a_bloke", 0)
    End Sub
End Class
