''' <summary>
''' Cari Giriş / Çıkış: the customers' arrivals and leavings (carigc), the job that GC_KONTROL
''' (Müşteri Devam Kontrol Sistemi) holds; the list of forms builds it under this name too.
''' </summary>
Public Class CARI_GC
    Inherits GC_KONTROL
End Class
