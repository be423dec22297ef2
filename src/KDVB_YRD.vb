Imports eyaz.eyazdll4

''' <summary>KDV Beyanname Listesi: the VAT returns saved for the firm (kdvbeyan), by year, period and type.</summary>
Public Class KDVB_YRD
    Inherits LISTE_RAPOR

    Public Sub New()
        MyBase.New()
        BASLIK = "KDV Beyannameleri"
        TARIHLI = False
        ACILISTA_LISTELE = True
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Return "SELECT a_yil, a_donem, a_tur FROM " & KUL.tfrm & "kdvbeyan ORDER BY a_yil DESC, a_donem DESC, a_tur"
    End Function

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Yıl", "a_yil", 70)
        Kolon(1, "Dönem", "a_donem", 70)
        Kolon(2, "Beyanname Türü", "a_tur", 200)
    End Sub
End Class
