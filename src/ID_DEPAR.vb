Imports eyaz.eyazdll4

''' <summary>Defter Departman Tanımları: a KOD_TANIM card of the ledger's departments (iddep), with its class (idsinif id) and VAT rate.</summary>
Public Class ID_DEPAR
    Inherits KOD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "iddep"
        BASLIK = "Defter Departman Tanımları"
        ARAMA = "ID_DEPAR_Y"
        Alanlar.Add({"a_sinif", "Sınıf No", "N"})
        Alanlar.Add({"a_kdv", "KDV %", "N"})
    End Sub
End Class
