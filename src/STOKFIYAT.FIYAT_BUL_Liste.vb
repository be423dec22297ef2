Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class STOKFIYAT

    ''' <summary>
    ''' Stoğun (Stok_Id, ST_KART2'de bulunmuş kart) Liste_Id numaralı fiyat listesindeki satış ("S") ya da alış
    ''' ("A") fiyatı, Label2'deki tarihte; listede yoksa kartın fiyatı (X_Fiyat_Bilgi'nin kuralı).
    ''' </summary>
    Function FIYAT_BUL_Liste(ByVal Liste_Id As Long, ByVal Stok_Id As Long, ByVal AS_ As String) As Double
        Dim F As New X_Fiyat_Bilgi
        F.Fil_AL_SAT = If(AS_ = "A", "AL", "SAT")
        F.Fil_F_List_Id = Liste_Id
        F.Fil_Sube_Id = KUL.ID_SUBE
        F.Fil_Isl_Tarih = Label2.Text
        F.Fil_STB = ST_KART2
        Return F.X_Fiyat_Getir()
    End Function

End Class
