Imports eyaz.eyazdll4

''' <summary>Şube Tanımları: a KOD_TANIM card of sube.</summary>
Public Class SUBE
    Inherits KOD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "sube"
        BASLIK = "Şube Tanımları"
        ARAMA = "SUBE_Y"
        Alanlar.Add({"a_adres1", "Adres", "T"})
        Alanlar.Add({"a_adres2", "", "T"})
        Alanlar.Add({"a_adres3", "", "T"})
        Alanlar.Add({"a_telefon", "Telefon", "T"})
        Alanlar.Add({"a_vda", "Vergi Dairesi", "T"})
        Alanlar.Add({"a_vno", "Vergi No", "T"})
    End Sub
End Class
