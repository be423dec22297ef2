' Sets up a KOD_TANIM card over the firm-prefixed stoktur table with numeric purchase and sale VAT
' rate fields, registering a_akpas as 1 and a_bloke as 0.
Imports eyaz.eyazdll4

''' <summary>Stok Türleri Tanıtma: a KOD_TANIM card of stoktur.</summary>
Public Class STOKTUR
    Inherits KOD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "stoktur"
        BASLIK = "Stok Türleri Tanıtma"
        ARAMA = "STOKTUR_Y"
        Alanlar.Add({"a_alkdvor", "Alış Kdv Oranı", "N"})
        Alanlar.Add({"a_satkdvor", "Satış Kdv Oranı", "N"})
        Sabitler.Add("a_akpas", 1)
        Sabitler.Add("a_bloke", 0)
    End Sub
End Class
