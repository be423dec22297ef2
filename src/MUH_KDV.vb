' Sets up a KOD_TANIM card over muhkdv with a numeric rate field and a text account-code field,
' ID_VAR off, and a_gecerli held at E.
Imports eyaz.eyazdll4

''' <summary>Kdv Kartları: a KOD_TANIM card of muhkdv.</summary>
Public Class MUH_KDV
    Inherits KOD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "muhkdv"
        BASLIK = "Kdv Kartları"
        ID_VAR = False
        Alanlar.Add({"a_oran", "Oran", "N"})
        Alanlar.Add({"a_hpkod", "Hesap Kodu", "T"})
        Sabitler.Add("a_gecerli", "E")
    End Sub
End Class
