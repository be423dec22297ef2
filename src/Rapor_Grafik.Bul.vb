Imports eyaz.eyazdll4

Partial Public Class Rapor_Grafik

    ''' <summary>
    ''' Bul (also pressed by the date buttons and by Timer1 on every tick): reloads the tabs whose
    ''' loaders the form holds, the open-account sales (Acik_Hesap_Satis) and the sales averages
    ''' (poset_ortalama).
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        FARE(Me, 1)
        Try
            Acik_Hesap_Satis()
            poset_ortalama()
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        FARE(Me, 0)
    End Sub
End Class
