Imports eyaz.eyazdll4

''' <summary>Hesap Planı Kartları: a KOD_TANIM card of the chart of accounts (muhpln); a_tur is A for a main account and T for a sub-account, as the account lists read it.</summary>
Public Class HPLAN
    Inherits KOD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "muhpln"
        BASLIK = "Hesap Planı Kartları"
        ARAMA = "HPLAN_Y"
        Alanlar.Add({"a_tur", "Hesap Türü (A / T)", "T"})
        Alanlar.Add({"a_sinifkod", "Sınıf Kodu", "T"})
        Alanlar.Add({"a_grupkod", "Grup Kodu", "T"})
    End Sub

    ''' <summary>A new account takes its level from its code, as Muh_Hesap_Olustur sets a_seviye.</summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Sabitler("a_seviye") = New sinifmuh().F_HP_SEVIYE_SAYISI(TextBox1.Text)
    End Sub
End Class
