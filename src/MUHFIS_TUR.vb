Imports eyaz.eyazdll4

''' <summary>Muhasebe Fiş Türleri: a KOD_TANIM card of the period's document types (maxid) of group MUHFIS, the types the accounting voucher offers.</summary>
Public Class MUHFIS_TUR
    Inherits KOD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tper & "maxid"
        BASLIK = "Muhasebe Fiş Türleri"
        Alanlar.Add({"a_gc", "Giriş / Çıkış", "T"})
        Sabitler("a_tur") = "MUHFIS"
        Sabitler("a_max") = 0
    End Sub
End Class
