' Reads three amounts from the console's labels, enters a cash collection for a new customer
' through KASA_ISLEM, then reads the labels again. Each amount must have grown by exactly 125.50.
' Both reads follow the same Button2 then Button9 clicks, so the labels are refreshed the same way
' before each comparison.
Imports eyaz.eyazdll4

''' <summary>The manager's console (rapor_ykonsol) as the main menu opens it, read before and after a cash collection of 125.50.</summary>
Public Class Rapor_Ykonsol_Testleri
    <Fact>
    Public Sub Konsol_kasa_tahsilatini_hareketlere_ve_kasa_bakiyesine_ekler()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("K")
                            Oturum.Cari_Ac(KOD)
                            Dim R As GALBEREX.rapor_ykonsol = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.rapor_ykonsol)("MenuItem243")
                            ' The labels show amounts with comma thousands separators, and Val
                            ' reads a period as the decimal point. Removing the commas first turns
                            ' "1,250.50" into 1250.5.
                            Dim Tutar = Function(L As Label) Val(Replace(L.Text, ",", ""))
                            R.Button2.PerformClick()
                            R.Button9.PerformClick()
                            ' Comparing against the amounts read beforehand keeps the checks
                            ' independent of whatever balances the database already holds.
                            Dim Once() As Double = {Tutar(R.Label10), Tutar(R.Label35), Tutar(R.Label77)}
                            Dim F As New GALBEREX.KASA_ISLEM
                            F.Show()
                            ' The amount goes in as text with a period decimal point, matching the
                            ' 125.5 added in the checks.
                            KASA_Testleri.Tahsilat_Gir(F, KOD, "125.50")
                            F.Close()
                            R.Button2.PerformClick()
                            R.Button9.PerformClick()
                            Assert.Equal(Once(0) + 125.5, Tutar(R.Label10), 2)
                            Assert.Equal(Once(1) + 125.5, Tutar(R.Label35), 2)
                            Assert.Equal(Once(2) + 125.5, Tutar(R.Label77), 2)
                            R.Close()
                        End Sub)
    End Sub
End Class
